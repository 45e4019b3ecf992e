' Builds an HTML report of commission-base sales per brand, split by customer sex code over a date
' range, and hands it to mostrarRelatorio. relatorioVendaPorMarcaSexo reads the brands and, for
' each one, runs three sum queries built by somaPorMarca with sex codes 1, 0 and -1. It adds those
' sums into grand totals for the footer row. A brand whose three sums add up to zero gets no table
' row.
Imports Npgsql
Imports System.Data.Common
Imports System.Text

Partial Public Module ModuloRelatoriosMovimentacao

    'Qualificação das vendedoras

    Private tetoPessimo As Double
    Private baseRuim As Double
    Private tetoRuim As Double
    Private baseBom As Double
    Private tetoBom As Double
    Private baseOtimo As Double


    'Vendas por gênero e marca

    Public Sub relatorioVendaPorMarcaSexo(ByVal data_base As String, ByVal data_teto As String)

        'variaveis
        Dim constutarMasculino As Double = 0
        ' These are running grand totals for the footer. They grow only for brands that pass the
        ' greater-than-zero test, so the footer always equals the sum of the printed rows.
        Dim constutarFeminino As Double = 0
        Dim constutarIndefinido As Double = 0
        ' This is passed to mostrarRelatorio. It becomes True as soon as the brand query returns
        ' any row, even if that brand's sums are all zero; with no brands it stays False.
        Dim imprimir As Boolean = False


        ' The readers are declared outside the Try so the Catch block can close whichever ones
        ' were already opened when an error occurred.
        Dim dbrMarca As DbDataReader = Nothing
        Dim dbrMasculino As DbDataReader = Nothing
        Dim dbrFeminino As DbDataReader = Nothing
        Dim dbrIndefinido As DbDataReader = Nothing


        Try

            ' Brands are read ordered by cnome, so the report rows come out alphabetically by
            ' brand name.
            dbrMarca = selecionarSQL("select * from marca order by cnome")

            Dim sql As New StringBuilder

            'html
            sql.AppendLine("<html>")

            'declaração header
            sql.AppendLine("	<head>")
            sql.AppendLine("		<title>Relatório de vendas por sexo e marca</title>")
            sql.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")

            sql.AppendLine(getEstilo())

            sql.AppendLine("	</head>")

            'declaração body
            sql.AppendLine("<body>")

            sql.AppendLine("		<table align='center'>")

            'titulo relatório
            sql.AppendLine("			<tr>")
            ' Every full-width row spans six columns, matching the six header cells below; a new
            ' column needs every colspan raised.
            sql.AppendLine("				<td colspan='6' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine("				</td>")
            sql.AppendLine("			</tr>")

            sql.AppendLine("			<tr>")
            sql.AppendLine("				<td colspan='6' class='primeiroSubTitulo'>Vendas por sexo e marca</td>")
            sql.AppendLine("			</tr>")

            sql.AppendLine("			<tr>")
            ' Only this header shows the dates through formatarData; the raw strings go to
            ' somaPorMarca, which converts them with CvDataFB.
            sql.AppendLine("				<td colspan='6' class='segundoSubTitulo'>Período de " + formatarData(data_base) + " a " + formatarData(data_teto) + " </td>")
            sql.AppendLine("			</tr>")

            sql.AppendLine("			<tr style='height: 10mm;'>")
            sql.AppendLine("				<td colspan='6'></td>")
            sql.AppendLine("			</tr>")

            'titulo colunas
            sql.AppendLine("			<tr>")
            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>CÓDIGO</td>")

            sql.AppendLine("				<td class='colunaEsquerda' style='width: 15%;'>MARCA</td>")

            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>MASCULINO</td>")
            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>FEMININO</td>")
            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>INDEFINIDO</td>")

            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>TOTAL</td>")
            sql.AppendLine("			</tr>")

            sql.AppendLine("			<tr>")
            sql.AppendLine("				<td colspan='6'>")
            sql.AppendLine("					<hr>")
            sql.AppendLine("				</td>")
            sql.AppendLine("			</tr>")

            While dbrMarca.Read

                ' The code is read as text and converted implicitly to Integer, then used in the
                ' SQL filter and shown in the first column.
                Dim ncodigo As Integer = dbrMarca.Item("ncodigo").ToString

                Dim masculino As Double = 0
                Dim feminino As Double = 0
                Dim indefinido As Double = 0

                ' Sex code 1 fills the MASCULINO column, 0 FEMININO and -1 INDEFINIDO, in the same
                ' order as the headers.
                dbrMasculino = selecionarSQL(somaPorMarca(1, ncodigo, data_base, data_teto))

                ' A sum with no GROUP BY returns exactly one row, so Read is not checked. The
                ' value is NULL when no sale matches, which leaves the variable at 0.
                dbrMasculino.Read()

                If Not IsDBNull(dbrMasculino.Item("sum")) Then
                    ' The "sum" column name is PostgreSQL's default name for an unaliased sum().
                    ' The text is converted implicitly to Double under the current culture.
                    masculino = dbrMasculino.Item("sum").ToString
                End If

                dbrMasculino.Close()

                dbrFeminino = selecionarSQL(somaPorMarca(0, ncodigo, data_base, data_teto))

                dbrFeminino.Read()

                If Not IsDBNull(dbrFeminino.Item("sum")) Then
                    feminino = dbrFeminino.Item("sum").ToString
                End If

                dbrFeminino.Close()

                dbrIndefinido = selecionarSQL(somaPorMarca(-1, ncodigo, data_base, data_teto))

                dbrIndefinido.Read()

                If Not IsDBNull(dbrIndefinido.Item("sum")) Then
                    indefinido = dbrIndefinido.Item("sum").ToString
                End If

                dbrIndefinido.Close()

                ' Example: masculino 150, feminino 0, indefinido 0 gives 150 > 0, so the row is
                ' printed and the totals grow by 150. All three at 0 skip the brand entirely.
                If indefinido + masculino + feminino > 0 Then
                    constutarMasculino += masculino
                    constutarFeminino += feminino
                    constutarIndefinido += indefinido

                    'corpo do relatório
                    sql.AppendLine("		<tr>")
                    sql.AppendLine("			<td align='center'>")
                    sql.AppendLine(ncodigo.ToString)
                    sql.AppendLine("			</td>")
                    sql.AppendLine("			<td align='left'>")
                    sql.AppendLine(dbrMarca.Item("cnome").ToString)
                    sql.AppendLine("			</td>")
                    sql.AppendLine("			<td align='center'>")
                    ' FormatCurrency with 2 decimals uses the current culture's currency symbol
                    ' and separators.
                    sql.AppendLine(FormatCurrency(masculino, 2))
                    sql.AppendLine("			</td>")

                    sql.AppendLine("			<td align='center'>")
                    sql.AppendLine(FormatCurrency(feminino, 2))
                    sql.AppendLine("			</td>")

                    sql.AppendLine("			<td align='center'>")
                    sql.AppendLine(FormatCurrency(indefinido, 2))
                    sql.AppendLine("			</td>")


                    sql.AppendLine("			</td>")

                    sql.AppendLine("			<td align='center'>")
                    ' The row total is recomputed from the three values rather than queried again.
                    sql.AppendLine(FormatCurrency(masculino + feminino + indefinido, 2))
                    sql.AppendLine("			</td>")
                    sql.AppendLine("		</tr>")

                End If

                imprimir = True

            End While

            'rodapé
            sql.AppendLine("			<tr>")
            sql.AppendLine("				<td colspan='6'>")
            sql.AppendLine("					<hr>")
            sql.AppendLine("				</td>")
            sql.AppendLine("			</tr>")

            sql.AppendLine("			<tr>")
            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'></td>")
            sql.AppendLine("				<td class='colunaEsquerda' style='width: 15%;'></td>")

            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>")
            sql.AppendLine(FormatCurrency(constutarMasculino, 2))
            sql.AppendLine("				</td>")


            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>")
            sql.AppendLine(FormatCurrency(constutarFeminino, 2))
            sql.AppendLine("				</td>")


            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>")
            sql.AppendLine(FormatCurrency(constutarIndefinido, 2))
            sql.AppendLine("				</td>")


            sql.AppendLine("				<td class='colunaCentro' style='width: 10%;'>")
            ' The footer total is the sum of the three grand totals, so it matches the sum of the
            ' TOTAL column.
            sql.AppendLine(FormatCurrency(constutarMasculino + constutarFeminino + constutarIndefinido, 2))
            sql.AppendLine("				</td>")
            sql.AppendLine("			</tr>")

            sql.AppendLine("		</table>")

            'fechar body
            sql.AppendLine("	</body>")

            'fechar html
            sql.AppendLine("</html>")

            ' The brand reader is closed before the report is displayed. On this path each sex
            ' reader was already closed inside the loop.
            dbrMarca.Close()

            ' The HTML is shown with the imprimir flag and "retrato" as the page orientation.
            mostrarRelatorio(sql.ToString, imprimir, "retrato")

        Catch ex As Exception

            ' On any failure the error is shown and no report is displayed. Each reader that was
            ' assigned is closed, whether or not it had already been closed in the loop.
            mostrarErro(ex)

            If Not dbrMarca Is Nothing Then
                dbrMarca.Close()
            End If

            If Not dbrMasculino Is Nothing Then
                dbrMasculino.Close()
            End If

            If Not dbrFeminino Is Nothing Then
                dbrFeminino.Close()
            End If

            If Not dbrIndefinido Is Nothing Then
                dbrIndefinido.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Returns SQL text that sums nbase_comissao along the join chain brand to product to piece to
    ''' sale item to sale to customer. It filters by brand code, cliente.nsexo and venda.ddata.
    ''' BETWEEN includes both end dates. The codes and the CvDataFB-converted dates are concatenated
    ''' straight into the statement text.
    ''' </summary>
    Public Function somaPorMarca(ByVal sexo As Integer, ByVal marca As Integer, ByVal dataInicial As String, ByVal dataFinal As String) As String

        Return ("select sum(nbase_comissao) from	marca, produto, peca, item_da_venda, venda, cliente where marca.ncodigo = produto.nmarca and produto.ncodigo = peca.nproduto and peca.ncodigo = item_da_venda.npeca and item_da_venda.nvenda = venda.ncodigo and venda.ncliente = cliente.ncodigo and marca.ncodigo = " + marca.ToString + " and cliente.nsexo = " + sexo.ToString + " and venda.ddata between '" + CvDataFB(dataInicial) + "' and '" + CvDataFB(dataFinal) + "'")

    End Function

End Module
