' Builds an HTML receipt for one conditional (a row of the prova table) and passes it to
' mostrarRelatorio in portrait layout. The establishment header and the prova/cliente/funcionario
' row are each read once. The same receipt is then written twice in one document, and the item
' query runs again for each copy. Each copy has a header block, a fixed ten-row item grid, piece
' and value totals, an optional return-deadline notice and two signature lines. Any exception is
' passed to mostrarErro, and each reader that was created is closed.
Imports System.Text
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Npgsql

Partial Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Builds and shows the two-copy receipt for the conditional whose code is given as text. The
    ''' text must convert with CLng.
    ''' </summary>
    Public Sub relatorioComprovanteCondicionalModeloDois(ByVal codigoCondicional As String)
        ' The readers are declared outside the Try so the Catch block can close whichever ones
        ' were created before a failure.
        Dim drProdutos As Common.DbDataReader = Nothing
        Dim drCondicional As Common.DbDataReader = Nothing
        Dim drDadosEmpresa As Common.DbDataReader = Nothing

        Try
            ' CLng throws on text such as "12a" or an empty string. That exception is caught
            ' below, so no report is shown.
            Dim codigoNumerico As Long = CLng(codigoCondicional)
            Dim existeProduto As Boolean = False
            Dim estilo As String = ""
            ' The item grid always has exactly this many rows. Missing items become blank rows,
            ' and items past the tenth are never read.
            Dim QTD_LINHAS As Integer = 10
            Dim TOTAL_PECAS, TOTAL_VALOR As Double
            Dim observacao As String
            Dim valor As String

            TOTAL_PECAS = 0
            TOTAL_VALOR = 0

            ' Only the first row of this join is used. With several estabelecimento rows, the
            ' first one returned supplies the header.
            drDadosEmpresa = selecionarSQL("select estabelecimento.crazaosocial, estabelecimento.cendereco, estabelecimento.cnumero as numeroestabelecimento, estabelecimento.cbairro, cidade.cnome, cidade.cuf, estabelecimento.cfone from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo")
            ' The result of Read is not checked. If there is no row, the first field access below
            ' throws and the Catch block handles it.
            drDadosEmpresa.Read()

            ' This is an inner join on cliente and funcionario. A prova with no matching client or
            ' employee returns no row, and later field reads fail the same way.
            drCondicional = selecionarSQL("select cliente.ncodigo as codigocliente, cliente.cfantasia, cliente.cendereco, cliente.cnumero as numerocliente, cliente.cfone, funcionario.cnome, prova.ncodigo, prova.ddata, prova.dvencimento, prova.cobs from prova, cliente, funcionario where prova.ncodigo = " & codigoNumerico.ToString() & " and prova.ncliente = cliente.ncodigo and prova.nfuncionario = funcionario.ncodigo")
            drCondicional.Read()

            Dim devolvido As String

            Dim sb As New StringBuilder

            sb.AppendLine("<html>")
            sb.AppendLine("	<head>")
            sb.AppendLine("		<title>Comprovante de condicional</title>")
            sb.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' The shared stylesheet from getEstilo comes before the local classes, so the local
            ' rules follow it in the head.
            sb.AppendLine(getEstilo())

            sb.AppendLine("	    <style type='text/css'>")
            ' The three column classes together make a grid. Every cell draws top and left
            ' borders, only the right column draws a right border, and the last row adds a bottom
            ' border. The widths are 70/15/15 percent.
            sb.AppendLine("			.itemEsquerda{")
            sb.AppendLine("				border-top-width: 1px;")
            sb.AppendLine("				border-top-style: solid;")
            sb.AppendLine("				border-top-color: black;")
            sb.AppendLine("				border-left-width: 1px;")
            sb.AppendLine("				border-left-style: solid;")
            sb.AppendLine("				border-left-color: black;")
            sb.AppendLine("				width: 70%;")
            sb.AppendLine("			}")
            sb.AppendLine("			.itemCentro{")
            sb.AppendLine("				border-top-width: 1px;")
            sb.AppendLine("				border-top-style: solid;")
            sb.AppendLine("				border-top-color: black;")
            sb.AppendLine("				border-left-width: 1px;")
            sb.AppendLine("				border-left-style: solid;")
            sb.AppendLine("				border-left-color: black;")
            sb.AppendLine("				text-align: center;")
            sb.AppendLine("				width: 15%;")
            sb.AppendLine("			}")
            sb.AppendLine("			.itemDireita{")
            sb.AppendLine("				border-top-width: 1px;")
            sb.AppendLine("				border-top-style: solid;")
            sb.AppendLine("				border-top-color: black;")
            sb.AppendLine("				border-left-width: 1px;")
            sb.AppendLine("				border-left-style: solid;")
            sb.AppendLine("				border-left-color: black;")
            sb.AppendLine("				border-right-width: 1px;")
            sb.AppendLine("				border-right-style: solid;")
            sb.AppendLine("				border-right-color: black;")
            sb.AppendLine("				text-align: center;")
            sb.AppendLine("				width: 15%;")
            sb.AppendLine("			}")
            sb.AppendLine("	    </style>")
            sb.AppendLine("	</head>")
            sb.AppendLine("<body>")

            ' Pass 1 and pass 2 write identical receipts one after the other. Only the spacer
            ' after the signatures differs.
            For i As Integer = 1 To 2 Step 1

                sb.AppendLine("		<table align='center'>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td style='width: 17%;'></td>")
                sb.AppendLine("				<td style='width: 17%;'></td>")
                sb.AppendLine("				<td style='width: 17%;'></td>")
                sb.AppendLine("				<td style='width: 17%;'></td>")
                sb.AppendLine("				<td style='width: 16%;'></td>")
                sb.AppendLine("				<td style='width: 16%;'></td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td colspan='3' align='left' style='font: normal 22pt sans-serif; vertical-align: middle;'>")
                sb.AppendLine(nome_empresa)
                sb.AppendLine("				</td>")
                sb.AppendLine("				<td colspan='3' align='right' style='font: bold 16pt sans-serif; vertical-align: middle; color: gray;'>")
                sb.AppendLine("					Condicional / Controle")
                sb.AppendLine("				</td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td colspan='6' align='left'><i>" & drDadosEmpresa("crazaosocial").ToString & "</i></td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td colspan='6' align='left'>")
                sb.AppendLine(drDadosEmpresa("cendereco").ToString & " " & drDadosEmpresa("numeroestabelecimento").ToString & " - " & drDadosEmpresa("cbairro").ToString & " - " & drDadosEmpresa("cnome").ToString & " / " & drDadosEmpresa("cuf").ToString & " - Fone: " & drDadosEmpresa("cfone").ToString)
                sb.AppendLine("				</td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td align='left'>CLIENTE:</td>")
                sb.AppendLine("				<td align='left' colspan='3'>" & drCondicional("codigocliente").ToString & " - " & drCondicional("cfantasia").ToString & "</td>")
                sb.AppendLine("				<td align='right'>CONDICIONAL:</td>")
                sb.AppendLine("				<td align='right'>" & drCondicional("ncodigo").ToString & " </td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td align='left'>ENDEREÇO:</td>")
                sb.AppendLine("				<td align='left' colspan='3'>" & drCondicional("cendereco").ToString & " " & drCondicional("numerocliente").ToString & " </td>")
                sb.AppendLine("				<td align='right'>RETIRADA:</td>")
                ' formatarData receives the column's ToString value, not a typed date.
                sb.AppendLine("				<td align='right'>" & formatarData(drCondicional("ddata").ToString) & " </td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td align='left'>FONE:</td>")
                sb.AppendLine("				<td align='left' colspan='3'>" & drCondicional("cfone").ToString & " </td>")
                sb.AppendLine("				<td align='right'>DEVOLUÇÃO:</td>")
                sb.AppendLine("				<td align='right'>" & formatarData(drCondicional("dvencimento").ToString) & " </td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td align='left'>VENDEDOR:</td>")
                sb.AppendLine("				<td align='left' colspan='5'>" & drCondicional("cnome").ToString & " </td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td align='left'><b>INSTRUÇÕES:</b></td>")
                sb.AppendLine("				<td align='left' colspan='5'>" & drCondicional("cobs").ToString & " </td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("		</table>")

                sb.AppendLine("		<table align='center' cellspacing='0' cellpadding='1' style='width: 188mm;' >")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td class='itemEsquerda' style='font-weight: bold;'>DESCRIÇÃO</td>")
                sb.AppendLine("				<td class='itemCentro'   style='font-weight: bold;'>DEVOLUÇÃO</td>")
                sb.AppendLine("				<td class='itemDireita'  style='font-weight: bold;'>VALOR</td>")
                sb.AppendLine("			</tr>")

                ' The totals are reset for each copy so the second copy shows the same figures
                ' instead of double.
                TOTAL_PECAS = 0
                TOTAL_VALOR = 0

                ' The query is run again for each copy because a DbDataReader only moves forward
                ' and the first copy has used it up. Ordering by item_da_prova.ncodigo keeps the
                ' item order the same in both copies.
                drProdutos = selecionarSQL("select produto.creferencia,peca.cidentificacao, subgrupo.cdescricao, marca.cnome, produto.cmodelo, peca.ccor, peca.ctamanho, item_da_prova.nqtde, item_da_prova.nunitario, item_da_prova.ntotal, item_da_prova.ndevolvido from prova, item_da_prova, peca, produto, subgrupo, marca where prova.ncodigo = " & codigoNumerico.ToString() & " and prova.ncodigo = item_da_prova.nprova and item_da_prova.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo order by item_da_prova.ncodigo")
                ' Worked example: with 3 items, rows 1–3 hold data and rows 4–10 are blank. With
                ' 12 items, only the first 10 appear and only those 10 count toward the totals.
                For ni = 1 To QTD_LINHAS Step 1
                    estilo = ""
                    If drProdutos.Read = True Then
                        ' The description joins subgroup, brand, model, colour, identification and
                        ' size with " \ " separators.
                        observacao = drProdutos("cdescricao").ToString & " \ " & drProdutos("cnome").ToString & " \ " & drProdutos("cmodelo").ToString & " \ " & drProdutos("ccor").ToString & " \ " & drProdutos("cidentificacao").ToString & " \ " & drProdutos("ctamanho").ToString
                        valor = FormatCurrency(drProdutos("ntotal"), 2)
                        TOTAL_PECAS += CDbl(drProdutos("nqtde"))
                        TOTAL_VALOR += CDbl(drProdutos("ntotal"))

                        ' A ndevolvido value of 0 prints "Não", and any other integer prints
                        ' "Sim". A null value would make CInt throw.
                        devolvido = If(CInt(drProdutos("ndevolvido")) = 0, "Não", "Sim")
                    Else
                        ' Rows without an item get the espacoHTML value in all three cells.
                        observacao = espacoHTML
                        valor = espacoHTML
                        devolvido = espacoHTML
                    End If

                    ' Only the tenth row gets the bottom border, so the grid is closed whether or
                    ' not it holds ten items.
                    If ni = QTD_LINHAS Then
                        estilo = "style='border-bottom-width: 1px; border-bottom-style: solid; border-bottom-color: black;'"
                    End If

                    sb.AppendLine("		<tr>")
                    sb.AppendLine("			<td class='itemEsquerda' " & estilo & ">")
                    sb.AppendLine(observacao)
                    sb.AppendLine("			</td>")
                    sb.AppendLine("			<td class='itemCentro' " & estilo & ">")
                    sb.AppendLine(devolvido)
                    sb.AppendLine("			</td>")
                    sb.AppendLine("			<td class='itemDireita' " & estilo & ">")
                    sb.AppendLine(valor)
                    sb.AppendLine("			</td>")
                    sb.AppendLine("		</tr>")
                    existeProduto = True
                Next
                sb.AppendLine("		</table>")
                ' Closed here so the next copy can open a new reader in the same variable.
                drProdutos.Close()

                sb.AppendLine("		<table align='center' style='width: 188mm;'>")
                sb.AppendLine("			<tr>")
                ' CInt rounds the piece total to the nearest integer, with halves going to the
                ' even number, so 2.5 prints as 2.
                sb.AppendLine("				<td align='right'>Quantidade de peças: " & CInt(TOTAL_PECAS) & " - Total: " & FormatCurrency(TOTAL_VALOR, 2) & "</td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("		</table>")

                ' The deadline notice appears only when this configuration flag is True.
                If config.exibirMensagemPrazoCondicional = True Then
                    sb.AppendLine("		<table align='center' style='width: 188mm;'>")
                    sb.AppendLine("			<tr>")
                    ' nprazo_prova is multiplied by 24 to give hours. For example, 2 gives "48
                    ' HORAS" and 1.5 gives "36 HORAS".
                    sb.AppendLine("				<td><i>PRAZO MÁXIMO PARA DEVOLUÇÃO: " & CInt(config.nprazo_prova * 24) & " HORAS</i></td>")
                    sb.AppendLine("			</tr>")
                    sb.AppendLine("			<tr>")
                    sb.AppendLine("				<td><i>Caso a mercadoria não for entregue no prazo acima determinado, a mesma será cobrada do cliente</i></td>")
                    sb.AppendLine("			</tr>")
                    sb.AppendLine("		</table>")
                End If

                sb.AppendLine("		<table align='center'>")
                sb.AppendLine("			<tr style='height: 15mm;'>")
                sb.AppendLine("				<td colspan='2'></td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td colspan='2' style='text-align: center;'>___________________________________</td>")
                sb.AppendLine("				<td colspan='2' style='text-align: center;'>___________________________________</td>")
                sb.AppendLine("			</tr>")
                sb.AppendLine("			<tr>")
                sb.AppendLine("				<td colspan='2' style='text-align: center;'>Conferente</td>")
                ' The customer's fantasy name goes under the second signature line, and
                ' "Conferente" goes under the first.
                sb.AppendLine("				<td colspan='2' style='text-align: center;'>" & drCondicional("cfantasia").ToString & "</td>")
                sb.AppendLine("			</tr>")

                ' The extra 15 mm spacer is added only after the first copy, to separate it from
                ' the second.
                If i = 1 Then
                    sb.AppendLine("			<tr style='height: 15mm;'>")
                    sb.AppendLine("				<td colspan='2'></td>")
                    sb.AppendLine("			</tr>")
                End If

                sb.AppendLine("		</table>")

            Next i

            sb.AppendLine("	</body>")
            sb.AppendLine("</html>")

            ' These two readers stay open for both copies because each copy reads their fields.
            ' They are closed only after the loop.
            drCondicional.Close()
            drDadosEmpresa.Close()

            ' "retrato" selects portrait orientation. existeProduto is passed together with the
            ' finished HTML.
            mostrarRelatorio(sb.ToString(), existeProduto, "retrato")

        Catch ex As Exception
            ' The error is shown first, and then each reader that was assigned is closed. The
            ' report is not displayed on this path.
            mostrarErro(ex)

            If Not drProdutos Is Nothing Then
                drProdutos.Close()
            End If

            If Not drCondicional Is Nothing Then
                drCondicional.Close()
            End If

            If Not drDadosEmpresa Is Nothing Then
                drDadosEmpresa.Close()
            End If

        End Try
    End Sub

End Module
