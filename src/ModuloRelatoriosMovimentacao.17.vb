' Builds three printable reports as HTML text: a per-employee sales summary for one brand over a
' date range, and two layouts listing the items of a single purchase. Every procedure follows the
' same path: it queries through selecionarSQL, writes the page head with getEstilo and
' nome_empresa, turns reader rows into table rows while summing totals, closes the reader, and
' then passes the markup to mostrarRelatorio. That call also gets a flag saying whether any data
' row was written, plus a layout string. The purchase reports run two queries in sequence on one
' reader variable, reading the header record first. Any exception, including bad numeric input,
' goes to mostrarErro, and the reader is closed when one was assigned.
Imports System.Text
Imports System.Data.Common

Partial Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Lists, per employee name, the summed quantity, commission base and commission value of sale
    ''' items whose piece belongs to a product of brand codigoMarca, for sales dated from
    ''' dataInicial to dataFinal. If codigoMarca does not convert with CLng, the exception is caught
    ''' and no report is shown.
    ''' </summary>
    Public Sub relatorioResumoVendasFuncionarioMarca(codigoMarca As String, nomeMarca As String, dataInicial As String, dataFinal As String)

        Dim html As StringBuilder = New StringBuilder()
        ' Declared outside the Try so the Catch block can close it; it stays Nothing if the
        ' conversion or the query fails before assignment.
        Dim dr As DbDataReader = Nothing

        Try

            ' Stays False when the query returns no rows, and it is the only signal
            ' mostrarRelatorio receives about an empty result.
            Dim linha As Boolean = False
            Dim pecas As Double = 0
            Dim custo As Double = 0
            Dim venda As Double = 0

            ' The comma-separated FROM with WHERE equalities is an inner join chain
            ' venda→item_da_venda→funcionario and item_da_venda→peca→produto, so items missing any
            ' link drop out. Grouping is by employee name, so two employees sharing a cnome appear
            ' as one row. CStr(CLng(...)) puts the brand code into the text as a plain integer,
            ' and between includes both boundary dates.
            dr = selecionarSQL("select funcionario.cnome as funcionario, " +
                               "sum(item_da_venda.nqtde) as nqtde, " +
                               "sum(item_da_venda.nbase_comissao) nbase_comissao, " +
                               "sum(item_da_venda.nvalor_comissao) as nvalor_comissao " +
                               "from funcionario, venda, item_da_venda, peca, produto " +
                               "where venda.ddata between '" + CvDataFB(dataInicial) + "' and '" + CvDataFB(dataFinal) + "' and " +
                               "venda.ncodigo = item_da_venda.nvenda and " +
                               "item_da_venda.nfuncionario = funcionario.ncodigo and " +
                               "item_da_venda.npeca = peca.ncodigo and " +
                               "peca.nproduto = produto.ncodigo and " +
                               "produto.nmarca = " + CStr(CLng(codigoMarca)) + " " +
                               "group by funcionario.cnome " +
                               "order by funcionario.cnome")

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Resumo de vendas por vendedor e marca</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")

            html.AppendLine("<body>")

            'Cabeçalho
            html.AppendLine("		<table align='center'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='4' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='4' class='primeiroSubTitulo'>Resumo de vendas por vendedor e marca</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' formatarData receives the raw parameters for display, while the query passed the
            ' same values through CvDataFB.
            html.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Período de " + formatarData(dataInicial) + " a " + formatarData(dataFinal) + "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Marca: " + nomeMarca + "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='4'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		<tr>")
            html.AppendLine("			<td class='colunaEsquerda' 	style='width: 52%;'>FUNCIONÁRIO</td>")
            html.AppendLine("			<td class='colunaCentro' 	style='width: 16%;'>PEÇAS</td>")
            html.AppendLine("			<td class='colunaCentro'	style='width: 16%;'>VENDAS</td>")
            html.AppendLine("			<td class='colunaCentro' 	style='width: 16%;'>COMISSÃO</td>")
            html.AppendLine("		</tr>")
            html.AppendLine("		<tr>")
            html.AppendLine("			<td colspan='4'>")
            html.AppendLine("				<hr>")
            html.AppendLine("			</td>")
            html.AppendLine("		</tr>")

            ' Each row adds one table row and updates the running totals; rows arrive sorted by
            ' name because of the ORDER BY.
            While dr.Read()
                html.AppendLine("<tr>")
                html.AppendLine("	<td align='left'>" + dr("funcionario").ToString + "</td>")
                ' CInt rounds with banker's rounding, so a sum of 2.5 shows as 2. A NULL sum
                ' arrives as DBNull, which makes the conversion throw and ends in the Catch.
                html.AppendLine("	<td align='center'>" + CStr(CInt(dr("nqtde"))) + "</td>")
                html.AppendLine("	<td align='center'>" + FormatCurrency(dr("nbase_comissao")) + "</td>")
                html.AppendLine("	<td align='center'>" + FormatCurrency(dr("nvalor_comissao")) + "</td>")
                html.AppendLine("</tr>")

                ' custo accumulates the commission base shown under VENDAS, and venda accumulates
                ' the commission value shown under COMISSÃO, so the totals line up with the
                ' columns above them. For example, rows with a base of 100.00 and 250.00 leave
                ' custo at 350.00.
                pecas += CDbl(dr("nqtde"))
                custo += CDbl(dr("nbase_comissao"))
                venda += CDbl(dr("nvalor_comissao"))

                linha = True

            End While

            html.AppendLine("		<tr>")
            html.AppendLine("			<td colspan='4'>")
            html.AppendLine("				<hr>")
            html.AppendLine("			</td>")
            html.AppendLine("		</tr>")

            html.AppendLine("		<tr>")
            html.AppendLine("			<td class='total'>TOTAL:</td>")
            ' The quantity is summed as Double and rounded only once here, so it can differ from
            ' the sum of the per-row rounded figures.
            html.AppendLine("			<td align='center'><b>" + CStr(CInt(pecas)) + "</b></td>")
            html.AppendLine("			<td align='center'><b>" + FormatCurrency(custo) + "</b></td>")
            html.AppendLine("			<td align='center'><b>" + FormatCurrency(venda) + "</b></td>")
            html.AppendLine("		</tr>")


            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' Closed before mostrarRelatorio so the reader is not held open while the report is
            ' handled.
            dr.Close()

            ' linha tells mostrarRelatorio whether any data row exists; "retrato" is the layout
            ' argument for this four-column report.
            mostrarRelatorio(html.ToString, linha, "retrato")

        Catch ex As Exception

            'Tratamento de erros
            mostrarErro(ex)

            ' Needed because the exception may arise either before or after the reader was
            ' assigned.
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists the items of purchase codigoCompra with a line value of quantity × sale price and a
    ''' grand total of those values. Precondition: the code must convert with CLng and identify a
    ''' compra linked to a fornecedor, because the header read below assumes that row exists.
    ''' </summary>
    Public Sub relatorioComprasSegundoModelo(codigoCompra As String)

        Dim dr As DbDataReader = Nothing

        Try

            Dim montante As Double = 0
            Dim fornecedor_compra As String
            Dim linha As Boolean = False

            ' Fetches only the header fields shown in the subtitle; the items come from
            ' view_compras in the second query.
            dr = selecionarSQL("select fornecedor.cfantasia, compra.ddata, compra.cnumero, compra.ncodigo " +
                               "from compra, fornecedor " +
                               "where compra.ncodigo = " + CStr(CLng(codigoCompra)) + " and " +
                               "compra.nfornecedor = fornecedor.ncodigo")

            ' The Boolean result is not checked, so the field reads below assume the purchase row
            ' was found.
            dr.Read()

            fornecedor_compra = "Fornecedor: " + dr("cfantasia").ToString +
                                " - Data: " + formatarData(dr("ddata").ToString) +
                                " - Número: " + dr("cnumero").ToString +
                                " - Código: " + dr("ncodigo").ToString

            ' Closes the header reader before dr is reassigned; otherwise the first reader would
            ' stay open with no reference left to close it.
            dr.Close()

            ' Items are filtered by the same converted code and sorted by cidentificacao, which is
            ' the first column shown.
            dr = selecionarSQL("select * from view_compras " +
                               "where codigo_compra = " + CStr(CLng(codigoCompra)) + " " +
                               "order by cidentificacao")

            Dim html As StringBuilder = New StringBuilder()

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Demonstrativo de compras</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")

            html.AppendLine("<body>")

            'Cabeçalho
            html.AppendLine("		<table align='center' style='width: 270mm;'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='primeiroSubTitulo'>Demonstrativo de compras</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='segundoSubTitulo'>" + fornecedor_compra + "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='8'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 11%;'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 13%;'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 19%;'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 25%;'>MODELO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>TAMANHO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>COR</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>QTDE</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>VENDA</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            ' Every column except QTDE and VENDA is copied as text, and NULL fields become empty
            ' strings through ToString.
            While dr.Read()

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cidentificacao").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(CStr(CInt(dr("qtde"))))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                ' The VENDA cell holds the line total, not the unit price: qtde 2 and venda 25.50
                ' show 51.00, formatted as currency.
                html.AppendLine(FormatCurrency(CDbl(dr("qtde")) * CDbl(dr("venda"))))
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The same product is computed again for the grand total, so montante equals the
                ' sum of the amounts shown in the VENDA column, apart from display rounding.
                montante += CDbl(dr("qtde")) * CDbl(dr("venda"))

                linha = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The label spans the first seven columns so the amount lands under VENDA.
            html.AppendLine("				<td class='total' colspan='7'>TOTAL:</td>")
            html.AppendLine("				<td class='total' style='text-align: center;'>" + FormatCurrency(montante) + " </td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ' linha is False when the purchase has no items, even though the header row was found
            ' and shown in the subtitle.
            mostrarRelatorio(html.ToString, linha, "paisagem")

            'Tratamento de erros
        Catch ex As Exception
            mostrarErro(ex)
            ' dr refers to whichever reader was assigned last; it is Nothing only if the first
            ' query never returned.
            If dr IsNot Nothing Then
                dr.Close()
            End If

        End Try

    End Sub


    ''' <summary>
    ''' Lists the same purchase items as relatorioComprasSegundoModelo, but shows unit cost and unit
    ''' sale price per item and the purchase's stored value in the subtitle. Its totals row gives
    ''' the quantity, the total cost and a profit margin computed from quantity-weighted cost and
    ''' sale amounts. The same precondition on codigoCompra applies.
    ''' </summary>
    Public Sub relatorioComprasTerceiroModelo(codigoCompra As String)

        Dim dr As DbDataReader = Nothing

        Try

            Dim quantidade As Double = 0
            Dim custo As Double = 0
            Dim venda As Double = 0
            Dim fornecedor_compra As String
            Dim percentual As Double
            Dim linha As Boolean = False

            ' Adds compra.nvalor, shown in the subtitle; this stored value is read independently
            ' of the total cost computed from the items below.
            dr = selecionarSQL("select fornecedor.cfantasia, compra.ddata, compra.cnumero, compra.ncodigo, compra.nvalor " +
                               "from compra, fornecedor " +
                               "where compra.ncodigo = " + CStr(CLng(codigoCompra)) + " and " +
                               "compra.nfornecedor = fornecedor.ncodigo")

            dr.Read()

            fornecedor_compra = "Fornecedor: " + dr("cfantasia").ToString +
                                " - Data: " + formatarData(dr("ddata").ToString) +
                                " - Número: " + dr("cnumero").ToString +
                                " - Código: " + dr("ncodigo").ToString +
                                " - Valor: " + FormatCurrency(dr("nvalor"))

            dr.Close()

            ' Uses the same view and order as the second layout, but here the view's custo column
            ' is also read.
            dr = selecionarSQL("select * from view_compras " +
                               "where codigo_compra = " + CStr(CLng(codigoCompra)) + " " +
                               "order by cidentificacao")

            Dim html As StringBuilder = New StringBuilder()

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Demonstrativo de compras</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")

            html.AppendLine("<body>")

            'Cabeçalho
            html.AppendLine("		<table align='center' style='width: 270mm;'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Demonstrativo de compras</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='segundoSubTitulo'>" + fornecedor_compra + "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='9'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 11%;'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 11%;'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 19%;'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 25%;'>MODELO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>TAMANHO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>COR</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 6%;'>QTDE</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>CUSTO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>VENDA</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While dr.Read()

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cidentificacao").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(CStr(CInt(dr("qtde"))))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                ' Unlike the second layout, CUSTO and VENDA here are unit prices and are not
                ' multiplied by qtde.
                html.AppendLine(FormatCurrency(CDbl(dr("custo"))))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(CDbl(dr("venda"))))
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                quantidade += CDbl(dr("qtde"))
                ' The totals are weighted by quantity: qtde 3, custo 10.00 and venda 18.00 add
                ' 30.00 to custo and 54.00 to venda.
                custo += CDbl(dr("qtde")) * CDbl(dr("custo"))
                venda += CDbl(dr("qtde")) * CDbl(dr("venda"))

                linha = True

            End While

            ' Gives the markup of sale over cost as a percentage: with totals of 54.00 and 30.00,
            ' 5400 / 30 − 100 = 80. With no items both totals are 0, and the Double division gives
            ' NaN rather than throwing.
            percentual = (venda * 100 / custo) - 100

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' FormatNumber rounds the margin to two decimals, so 33.3333 shows as 33.33.
            html.AppendLine("				<td class='total' colspan='4' style='text-align: left;'>MARGEM DE LUCRO: " + FormatNumber(percentual, 2) + "%</td>")
            html.AppendLine("				<td class='total' colspan='2' style='text-align: right;'>TOTAL:</td>")
            ' The quantity sits under QTDE and the total cost under CUSTO. The empty cell after
            ' them leaves the VENDA column blank, so the sale total used in the margin is not
            ' printed.
            html.AppendLine("				<td class='total' style='text-align: center;'>" + CStr(CInt(quantidade)) + " </td>")
            html.AppendLine("				<td class='total' style='text-align: center;'>" + FormatCurrency(custo) + " </td>")
            html.AppendLine("				<td></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ' linha is False when the purchase has no items, while the subtitle still shows the
            ' header data read earlier.
            mostrarRelatorio(html.ToString, linha, "paisagem")

            'Tratamento de erros
        Catch ex As Exception
            mostrarErro(ex)
            ' Closes whichever reader dr last referred to; dr is Nothing only when the failure
            ' came before the first query returned.
            If dr IsNot Nothing Then
                dr.Close()
            End If

        End Try

    End Sub

End Module
