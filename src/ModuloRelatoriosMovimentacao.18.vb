' Builds three HTML reports and passes each finished page to
' ModuloRelatorioUteis.mostrarRelatorio, together with a has-data flag and a page orientation. Two
' reports read rows from the database and share one grouping loop. The first row is read before
' the loop. Each pass writes a group header if a flag asks for one, then writes a detail row and
' reads the next row. When the key changes or the rows run out, the group is closed and the flag
' is set again. Running totals grow with each row and are printed after the loop. The third report
' copies rows from a form's grid instead of querying.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Xml.Serialization
Imports Npgsql
Imports System.Text
Imports System.Windows.Forms
Imports System.Drawing.Printing

Partial Public Module ModuloRelatoriosMovimentacao
    
    ''' <summary>
    ''' Lists purchase items dated between the two dates, grouped per purchase. Each group opens
    ''' with a one-line summary and column titles. The page ends with total pieces, profit margin
    ''' and total cost, and is shown in landscape.
    ''' </summary>
    Public Sub relatorioComprasDetalhadoComPrecoCusto(ByVal dataInicial As String, ByVal dataFinal As String)
        ' Declared outside the Try so the Catch block can close the reader if anything fails
        ' midway.
        Dim Reader As System.Data.Common.DbDataReader = Nothing
        Try

            ' Holds the purchase key of the row just written. After the read-ahead, the new row's
            ' key is compared with it to decide whether the group continues.
            Dim codigo_compra_anterior As String = ""
            Dim tem_dados As Boolean = False
            Dim total_pecas As Double = 0
            Dim total_custo As Double = 0
            Dim total_venda As Double = 0
            ' Set only once, after the loop, from the two money totals.
            Dim margem_final As Double
            ' Starts True so the first row opens a header. It is set back to True after each group
            ' is closed, so the next row starts a new header.
            Dim quero_mostrar_cabecalho As Boolean = True
            Dim novo_registro As Boolean

            ' The dates go through CvDataFB and are concatenated into the SQL text. Ordering by
            ' codigo_compra is what makes the grouping work. The loop only compares each row with
            ' the previous one, so rows of one purchase must be adjacent or that purchase would be
            ' split into several groups.
            Reader = ModuloDataBase.selecionarSQL("select * from view_compras where data_compra between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' order by codigo_compra, cidentificacao")

            Dim SB As New System.Text.StringBuilder
            SB.AppendLine("<html>")
            SB.AppendLine(vbTab & "<head>")
            SB.AppendLine(vbTab & vbTab & "<title>Demonstrativo de compras</title>")
            SB.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            SB.AppendLine(ModuloRelatorioUteis.getEstilo)
            SB.AppendLine(vbTab & "</head>")
            SB.AppendLine("<body>")
            ' Every full-width row uses colspan 10, matching the ten cells of a detail row.
            SB.AppendLine(vbTab & vbTab & "<table align='center' style='width: 270mm;'>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='10' class='titulo'>")
            SB.AppendLine(nome_empresa)
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='10' class='primeiroSubTitulo'>Demonstrativo de compras</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='10' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='10'></td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            ' The first Read primes the cursor, so the loop body always starts on a valid row and
            ' does its own read ahead at the bottom. With no rows the loop is skipped and
            ' tem_dados stays False.
            If Reader.Read Then
                While 1 = 1
                    tem_dados = True
                    If quero_mostrar_cabecalho = True Then
                        quero_mostrar_cabecalho = False
                        ' Supplier, date, number and value are taken only from the first row of
                        ' the group. Later rows of the same purchase do not change the summary.
                        Dim resumoCompra As String = "Fornecedor: " & Reader("nome_fornecedor").ToString & " - Data: " & formatarData(Reader("data_compra").ToString) & " - Número: " & Reader("numero_compra").ToString & " - Código: " & Reader("codigo_compra").ToString & " - Valor: " & FormatCurrency(Reader("valor_compra"))
                        SB.AppendLine("<tr>")
                        SB.AppendLine(vbTab & "<td colspan='10' align='center'>" & resumoCompra & "</td>")
                        SB.AppendLine("</tr>")
                        SB.AppendLine("<tr style='height: 5mm;'>")
                        SB.AppendLine(vbTab & "<td colspan='10'></td>")
                        SB.AppendLine("</tr>")
                        SB.AppendLine("<tr>")
                        SB.AppendLine(vbTab & "<td class='colunaEsquerda'>CÓDIGO</td>")
                        SB.AppendLine(vbTab & "<td class='colunaEsquerda'>REF</td>")
                        SB.AppendLine(vbTab & "<td class='colunaEsquerda'>MARCA</td>")
                        SB.AppendLine(vbTab & "<td class='colunaEsquerda'>SUBGRUPO</td>")
                        SB.AppendLine(vbTab & "<td class='colunaEsquerda'>MODELO</td>")
                        SB.AppendLine(vbTab & "<td class='colunaCentro'>TAM</td>")
                        SB.AppendLine(vbTab & "<td class='colunaCentro'>COR</td>")
                        SB.AppendLine(vbTab & "<td class='colunaCentro'>QTDE</td>")
                        SB.AppendLine(vbTab & "<td class='colunaCentro' style='width: 7%;'>CUSTO</td>")
                        SB.AppendLine(vbTab & "<td class='colunaCentro' style='width: 7%;'>VENDA</td>")
                        SB.AppendLine("</tr>")
                        SB.AppendLine("<tr>")
                        SB.AppendLine(vbTab & "<td colspan='10'>")
                        SB.AppendLine(vbTab & vbTab & "<hr>")
                        SB.AppendLine(vbTab & "</td>")
                        SB.AppendLine("</tr>")
                    End If
                    SB.AppendLine("<tr>")
                    SB.AppendLine(vbTab & "<td align='left'>")
                    SB.AppendLine(Reader("cidentificacao").ToString)
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='left'>")
                    SB.AppendLine(Reader("referencia").ToString)
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='left'>")
                    SB.AppendLine(Reader("marca").ToString)
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='left'>")
                    SB.AppendLine(Reader("subgrupo").ToString)
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='left'>")
                    SB.AppendLine(Reader("modelo").ToString)
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='center'>")
                    SB.AppendLine(Reader("tamanho").ToString)
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='center'>")
                    SB.AppendLine(Reader("cor").ToString)
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='center'>")
                    ' CInt rounds to the nearest whole number, with ties to even. A quantity of
                    ' 2.5 would display as 2 while the totals below add 2.5.
                    SB.AppendLine(CStr(CInt(Reader("qtde"))))
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='center'>")
                    SB.AppendLine(FormatCurrency(CDbl(Reader("custo")), 2))
                    SB.AppendLine(vbTab & "</td>")

                    SB.AppendLine(vbTab & "<td align='center'>")
                    SB.AppendLine(FormatCurrency(CDbl(Reader("venda")), 2))
                    SB.AppendLine(vbTab & "</td>")
                    SB.AppendLine("</tr>")

                    ' The totals are weighted by quantity. For qtde 3, custo 10 and venda 25, the
                    ' row adds 3 pieces, 30 to cost and 75 to sale.
                    total_pecas += CDbl(Reader("qtde"))
                    total_custo += CDbl(Reader("qtde")) * CDbl(Reader("custo"))
                    total_venda += CDbl(Reader("qtde")) * CDbl(Reader("venda"))

                    ' Must be captured before the Read below, because after it the reader points
                    ' at the next row.
                    codigo_compra_anterior = Reader("codigo_compra").ToString

                    ' Reads ahead. False means the last row has just been written.
                    novo_registro = Reader.Read

                    If novo_registro Then
                        ' The same purchase continues, so the loop restarts without closing the
                        ' group. The header flag is still False, so no second header is written.
                        If Reader("codigo_compra").ToString = codigo_compra_anterior Then
                            Continue While
                        End If
                    End If

                    ' Reached when the key changed or the data ended. Either way the current group
                    ' gets its closing rule and spacer, and the next row will open a header.
                    quero_mostrar_cabecalho = True
                    SB.AppendLine("<tr>")
                    SB.AppendLine(vbTab & "<td colspan='10'>")
                    SB.AppendLine(vbTab & vbTab & "<hr>")
                    SB.AppendLine(vbTab & "</td>")
                    SB.AppendLine("</tr>")
                    SB.AppendLine("<tr style='height: 5mm;'>")
                    SB.AppendLine(vbTab & "<td colspan='10'></td>")
                    SB.AppendLine("</tr>")

                    ' The exit comes after the closing rows, so the last group is closed the same
                    ' way as the others.
                    If novo_registro = False Then Exit While
                End While

            End If
            ' Margin is sale as a percentage of cost, minus 100. Cost 30 and sale 75 give
            ' 75*100/30 - 100 = 150. Double division does not throw on zero: with no rows it
            ' yields NaN, and with zero cost but some sale it yields infinity.
            margem_final = (total_venda * 100 / total_custo) - 100

            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total' colspan='8'>TOTAL DE PEÇAS:</td>")
            ' The piece total is summed as Double and only rounded with CInt here for display.
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center' colspan='2'><b>" & CInt(total_pecas) & "</b></td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total' colspan='8'>MARGEM DE LUCRO:</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center' colspan='2'><b>" & FormatNumber(margem_final, 2) & "%</b></td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total' colspan='8'>CUSTO TOTAL:</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center' colspan='2'><b>" & FormatCurrency(total_custo, 2) & "</b></td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & "</table>")
            SB.AppendLine(vbTab & "</body>")
            SB.AppendLine("</html>")

            ' Closed here on success. The Catch block closes it when an exception interrupts the
            ' work.
            Reader.Close()

            ' tem_dados is False only when the query returned no rows.
            ModuloRelatorioUteis.mostrarRelatorio(SB.ToString, tem_dados, "paisagem")

        Catch ex As Exception
            ' On any error the message is shown through mostrarErro and no report is displayed.
            mostrarErro(ex)
            If Not (Reader Is Nothing) Then
                Reader.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Lists condicional items for one employee, grouped per prova.ncodigo with the client's name
    ''' as each group header. The filters come from the form: two option buttons, the employee code
    ''' and name, and two date pickers for the period. The page ends with the sum of all item
    ''' totals.
    ''' </summary>
    Public Sub relatorioCondicionaisFuncionario(ByVal form As FrmSelecionaSituacaoCondicional)
        Dim SB As New System.Text.StringBuilder

        Dim Reader As System.Data.Common.DbDataReader = Nothing
        Try
            Dim tem_dados As Boolean = False
            Dim situacaoCondicional As String
            ' Option2 keeps only finished records (nfinalizada = 1) and Option3 only unfinished
            ' ones (0). Otherwise the fragment is empty and both appear. Each fragment ends in
            ' "and " because it is placed in front of the employee condition.
            If form.Option2.Checked Then
                situacaoCondicional = "prova.nfinalizada = 1 and "
            ElseIf form.Option3.Checked Then
                situacaoCondicional = "prova.nfinalizada = 0 and "
            Else
                situacaoCondicional = ""
            End If

            Dim total_geral As Double = 0
            Dim codigo_prova_anterior As String = ""
            Dim quero_mostrar_cabecalho As Boolean = True
            Dim novo_registro As Boolean

            ' Six tables are joined in the where clause. Ordering by prova.ncodigo first keeps
            ' each record's items adjacent, which the read-ahead grouping below depends on.
            Reader = ModuloDataBase.selecionarSQL("select prova.ncodigo, cliente.cfantasia, marca.cnome, produto.cmodelo, peca.ctamanho, prova.ddata, prova.dvencimento, item_da_prova.ndevolvido, item_da_prova.ntotal, item_da_prova.ddata_devolucao, prova.nfinalizada from cliente, prova, item_da_prova, peca, produto, marca where " & situacaoCondicional & " prova.nfuncionario = " & form.codigoFuncionario & " and prova.ddata between '" & CvDataFB(form.DTPicker1.Value.ToString) & "' and '" & CvDataFB(form.DTPicker2.Value.ToString) & "' and cliente.ncodigo = prova.ncliente and prova.ncodigo = item_da_prova.nprova and item_da_prova.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo order by prova.ncodigo, prova.ddata")

            SB.AppendLine("<html>")
            SB.AppendLine(vbTab & "<head>")
            SB.AppendLine(vbTab & vbTab & "<title>Relação de condicionais por funcionário</title>")
            SB.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            SB.AppendLine(ModuloRelatorioUteis.getEstilo)
            SB.AppendLine(vbTab & "</head>")
            SB.AppendLine("<body>")
            ' Full-width rows use colspan 6, matching the six cells of an item row.
            SB.AppendLine(vbTab & vbTab & "<table align='center'>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            SB.AppendLine(nome_empresa)
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Relação de condicionais por funcionário</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(form.DTPicker1.Value.ToString) & " a " & formatarData(form.DTPicker2.Value.ToString) & "</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Funcionário: " & form.nomeFuncionario & "</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            ' Primes the reader as in the purchase report. With no rows only the header and a zero
            ' total are written, and tem_dados stays False.
            If Reader.Read Then
                While 1 = 1
                    tem_dados = True
                    If quero_mostrar_cabecalho = True Then
                        quero_mostrar_cabecalho = False

                        SB.AppendLine(vbTab & vbTab & "<tr>")
                        ' The client name comes from the first row of the group only.
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td class='left' colspan='6'><b>CLIENTE: </b>" & Reader("cfantasia").ToString & "</td>")
                        SB.AppendLine(vbTab & vbTab & "</tr>")

                        SB.AppendLine(vbTab & vbTab & "<tr style='height: 5mm;'>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td colspan='6'></td>")
                        SB.AppendLine(vbTab & vbTab & "</tr>")

                        SB.AppendLine(vbTab & vbTab & "<tr>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 42%;'>PEÇA</td>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>RETIRADA</td>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>PREVISÃO</td>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>DEVOLUÇÃO</td>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>PREÇO</td>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>CONCLUÍDA</td>")
                        SB.AppendLine(vbTab & vbTab & "</tr>")

                        SB.AppendLine(vbTab & vbTab & "<tr>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "<td colspan='6'>")
                        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<hr>")
                        SB.AppendLine(vbTab & vbTab & vbTab & "</td>")
                        SB.AppendLine(vbTab & vbTab & "</tr>")
                    End If

                    SB.AppendLine("<tr>")
                    ' The piece cell joins brand, model and size with " \ ", for example "X \ Y \
                    ' M".
                    SB.AppendLine(vbTab & "<td align='left'>" & Reader("cnome").ToString & " \ " & Reader("cmodelo").ToString & " \ " & Reader("ctamanho").ToString & "</td>")

                    SB.AppendLine(vbTab & "<td align='center'>" & formatarData(Reader("ddata").ToString) & "</td>")
                    SB.AppendLine(vbTab & "<td align='center'>" & formatarData(Reader("dvencimento").ToString) & "</td>")

                    ' ndevolvido selects the return column. 0 shows "Aguardando" and 1 shows the
                    ' return date. Any other value shows "Vendido".
                    If CInt(Reader("ndevolvido")) = 0 Then
                        SB.AppendLine(vbTab & "<td align='center'>" & "Aguardando" & "</td>")
                    ElseIf CInt(Reader("ndevolvido")) = 1 Then
                        SB.AppendLine(vbTab & "<td align='center'>" & formatarData(Reader("ddata_devolucao").ToString) & "</td>")
                    Else
                        SB.AppendLine(vbTab & "<td align='center'>" & "Vendido" & "</td>")
                    End If

                    SB.AppendLine(vbTab & "<td align='center'>" & FormatCurrency(Reader("ntotal"), 2) & "</td>")
                    ' Only 0 counts as not finished. Every other value of nfinalizada prints
                    ' "Sim".
                    If CInt(Reader("nfinalizada")) = 0 Then
                        SB.AppendLine(vbTab & "<td align='center'>" & "Não" & "</td>")
                    Else
                        SB.AppendLine(vbTab & "<td align='center'>" & "Sim" & "</td>")
                    End If

                    SB.AppendLine("</tr>")

                    ' Every item's ntotal is added, whatever its return status. Returned and
                    ' pending items count toward the final total too.
                    total_geral += CDbl(Reader("ntotal"))

                    ' Saved before the read-ahead so the next row's ncodigo can be compared with
                    ' the record just written.
                    codigo_prova_anterior = Reader("ncodigo").ToString

                    novo_registro = Reader.Read

                    If novo_registro Then
                        ' The same record continues, so the loop skips the closing rows and writes
                        ' no new client header.
                        If Reader("ncodigo").ToString = codigo_prova_anterior Then
                            Continue While
                        End If
                    End If

                    ' The record changed or the data ended, so the group is closed with a rule and
                    ' a spacer.
                    SB.AppendLine(vbTab & "<tr>")
                    SB.AppendLine(vbTab & vbTab & "<td colspan='6'>")
                    SB.AppendLine(vbTab & vbTab & vbTab & "<hr>")
                    SB.AppendLine(vbTab & vbTab & "</td>")
                    SB.AppendLine(vbTab & "</tr>")

                    SB.AppendLine(vbTab & vbTab & "<tr style='height: 5mm;'>")
                    SB.AppendLine(vbTab & vbTab & vbTab & "<td colspan='6'></td>")
                    SB.AppendLine(vbTab & vbTab & "</tr>")
                    quero_mostrar_cabecalho = True

                    ' Leaves only after the last group has been closed.
                    If novo_registro = False Then Exit While
                End While
            End If

            SB.AppendLine(vbTab & vbTab & "<tr>")
            ' Five label columns plus one value column fill the six-column table.
            SB.AppendLine(vbTab & vbTab & vbTab & "<td class='total' colspan='5'>TOTAL:</td>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatCurrency(total_geral, 2) & "</b></td>")
            SB.AppendLine(vbTab & vbTab & "</tr>")
            SB.AppendLine(vbTab & vbTab & "</table>")
            SB.AppendLine(vbTab & "</body>")
            SB.AppendLine("</html>")

            Reader.Close()
            ' Same hand-off as the purchase report, in portrait orientation.
            ModuloRelatorioUteis.mostrarRelatorio(SB.ToString, tem_dados, "retrato")

        Catch ex As Exception
            mostrarErro(ex)
            ' The reader is closed only if the query had already returned one.
            If Not Reader Is Nothing Then
                Reader.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Builds the report from the rows already shown in form.Grid1, not from the database. Cells 1
    ''' to 5 of each row become the five columns, and a count of printed rows is written at the end.
    ''' This method has no error handling, so exceptions reach the caller.
    ''' </summary>
    Public Sub relatorioMercadoriasComDefeito(ByVal form As FrmMercadoriaComDefeito)
        Dim SB As New System.Text.StringBuilder
        SB.AppendLine("<html>")
        SB.AppendLine(vbTab & "<head>")
        SB.AppendLine(vbTab & vbTab & "<title>Mercadorias com defeito</title>")
        SB.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
        SB.AppendLine(ModuloRelatorioUteis.getEstilo)
        SB.AppendLine(vbTab & "</head>")
        SB.AppendLine("<body>")
        SB.AppendLine(vbTab & vbTab & "<table align='center'>")
        SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='titulo'>")
        SB.AppendLine(nome_empresa)
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='primeiroSubTitulo'>Mercadorias com defeito</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        SB.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'></td>")
        SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        ' The column widths add up to 100%, the full table width.
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 31%;'>PEÇA</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 26%;'>CLIENTE</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>DATA</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 21%;'>DEFEITO</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 11%;'>SITUAÇÃO</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        ' Integer starts at 0. It counts only the rows actually written, which can be fewer than
        ' the grid's rows.
        Dim quantidade_de_peca As Integer
        ' Index of the last grid row. For an empty grid this is -1 and the For loop does not run.
        Dim total As Integer = form.Grid1.Rows.Count - 1

        For ni = 0 To total
            Dim registro As DataGridViewRow = form.Grid1.Rows(ni)
            ' A first cell whose text is empty ends the list. No row after it is printed, even if
            ' later rows have data.
            If registro.Cells(0).Value.ToString = "" Then Exit For

            SB.AppendLine(vbTab & vbTab & "<tr>")
            SB.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
            ' Cell 0 is only used as the stop test above and is never printed. The printed cells
            ' start at index 1.
            SB.AppendLine(registro.Cells(1).Value.ToString)
            SB.AppendLine(vbTab & vbTab & vbTab & "</td>")

            SB.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
            SB.AppendLine(registro.Cells(2).Value.ToString)
            SB.AppendLine(vbTab & vbTab & vbTab & "</td>")

            SB.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
            SB.AppendLine(registro.Cells(3).Value.ToString)
            SB.AppendLine(vbTab & vbTab & vbTab & "</td>")

            SB.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
            SB.AppendLine(registro.Cells(4).Value.ToString)
            SB.AppendLine(vbTab & vbTab & vbTab & "</td>")

            SB.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
            SB.AppendLine(registro.Cells(5).Value.ToString)
            SB.AppendLine(vbTab & vbTab & vbTab & "</td>")
            SB.AppendLine(vbTab & vbTab & "</tr>")

            ' One count per printed row, shown as the piece total below.
            quantidade_de_peca += 1

        Next

        SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        SB.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='total'>")
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "PEÇAS: ")
        ' CStr turns the count into text. With no printed rows it shows 0.
        SB.AppendLine(CStr(quantidade_de_peca))
        SB.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        SB.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        SB.AppendLine(vbTab & vbTab & "</table>")
        SB.AppendLine(vbTab & "</body>")
        SB.AppendLine("</html>")

        ' True is passed whatever the row count, so the report is treated as having data even when
        ' the grid yielded no rows.
        ModuloRelatorioUteis.mostrarRelatorio(SB.ToString, True, "retrato")

    End Sub

End Module
