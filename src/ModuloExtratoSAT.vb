Imports System.Text
Imports System.Text.RegularExpressions

Module ModuloExtratoSAT

    ''' <summary>
    ''' Module-level state shared by every routine in this module. The loaders
    ''' (carregarVariaveisSat, carregarVariaveisVenda, carregarVariaveisEstabelecimento,
    ''' carregarVariaveisItem, carregarMeioPagamentoVenda) write these fields, and the two extract
    ''' builders read them while assembling HTML. Values persist between calls. A loader must
    ''' therefore run before the HTML that prints its fields, and any field a loader does not
    ''' overwrite keeps whatever the previous extract left in it.
    ''' </summary>
    Dim numeroSerieSat, numeroCFe, chaveConsulta, dataCFe, horaCFe As String
    Dim codigoDaVenda As String

    Dim nomeFantasia, razaoSocial, enderecoEmpresa, numeroEmpresa, bairroEmpresa, cnpjEmpresa, ieEmpresa, imEmpresa As String
    Dim cpfCnpjCliente As String
    ''' <summary>
    ''' Per-item fields are overwritten on every pass of the item loop in gerarExtratoVenda, so they
    ''' only describe the item that carregarVariaveisItem loaded most recently. numeroItem is the
    ''' 1-based position printed on the extract, not the database key held in codigoItem.
    ''' </summary>
    Dim codigoProdutoPeca As String, numeroItem As Integer, codigoItem, descricaoItem, qtdItem, valorUnitarioItem As String
    Dim valorFinalItem, valorImpostoItem, valorTotalItem, descontoItem, acrescimoItem, rateioAcrescimo, rateioDesconto As String
    ''' <summary>
    ''' Running sum of unit price times quantity over all items loaded so far. It starts at 0
    ''' because gerarExtratoVenda resets it before the loop, and it is re-formatted into
    ''' valorBrutoItens after each item.
    ''' </summary>
    Dim somatorioBrutoItens As Double
    Dim valorBrutoItens, valorFinalVenda, descontoVenda, acrescimoVenda, meioPagamento As String
    ''' <summary>
    ''' Running totals of per-item discounts and surcharges. possuiDescontoItemVenda and
    ''' possuiAcrescimoItemVenda test them against zero, so they must be reset before the item loop
    ''' and read only after it.
    ''' </summary>
    Dim somatorioAcrescimoItens, somatorioDescontoItens As Double
    Dim valorAcrescimoItens, valorDescontoItens As String
    ''' <summary>
    ''' Approximate tax accumulated across items. valorTotalImpostoVenda is its formatted copy,
    ''' refreshed after every item so that it holds the sale total once the loop ends.
    ''' </summary>
    Dim valorImpostoVenda As Double
    Dim valorTotalImpostoVenda As String

    ''' <summary>
    ''' Builds the HTML sale extract for codigoVenda and shows it in FrmBrowser. retornoSat is the
    ''' pipe-delimited SAT return parsed by carregarVariaveisSat. The steps run in a fixed order:
    ''' reset accumulators, parse the SAT return (this also produces the barcode and QR images the
    ''' page links to), load sale totals and payment method, load company data, then emit one block
    ''' per item followed by the totals and footer. Any exception is passed to mostrarErro and no
    ''' window is shown.
    ''' </summary>
    Public Sub gerarExtratoVenda(ByVal codigoVenda As String, ByVal retornoSat As String)

        Dim drVenda As Common.DbDataReader = Nothing

        Try

            ' The loaders read codigoDaVenda rather than receiving it as a parameter, so it has to
            ' be set before carregarVariaveisVenda and the item query run.
            codigoDaVenda = codigoVenda
            valorImpostoVenda = 0
            somatorioAcrescimoItens = 0
            somatorioDescontoItens = 0
            somatorioBrutoItens = 0

            ' Images are referenced by absolute file URL under the "relatorio" folder of the
            ' current working directory. If the working directory changes, the page will look for
            ' the images somewhere else.
            Dim linkRelatorio As String = "file:///" & Environment.CurrentDirectory & "\relatorio\"

            ' This call also fills chaveConsulta, numeroSerieSat, numeroCFe, dataCFe and horaCFe,
            ' and it triggers generation of the images linked near the end of the page. An
            ' exception here, such as a return with too few fields, skips straight to the Catch.
            carregarVariaveisSat(retornoSat, True)
            ' Must run before the item loop. The loop tests descontoVenda and acrescimoVenda,
            ' which this call sets, to decide whether to print the per-item share rows.
            carregarVariaveisVenda()
            carregarVariaveisEstabelecimento()

            Dim htmlVenda As New StringBuilder
            htmlVenda.AppendLine("<html>")
            htmlVenda.AppendLine(Chr(9) & "<head>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & "<style type='text/css'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "body { font-family: Courier New; }")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "table { table-layout: fixed; width: 7cm; }")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "table td { overflow:hidden; word-wrap: break-word; font-size: xx-small; }")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "hr { border-color: black; border-style: dashed; border-width: 0px 0px 1px 0px; }")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & "</style>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            htmlVenda.AppendLine(Chr(9) & "</head>")
            htmlVenda.AppendLine(Chr(9) & "<body>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & "<table border='0'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr><td> </td></tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & nomeFantasia & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & razaoSocial & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & enderecoEmpresa & " - " & numeroEmpresa & " - " & bairroEmpresa & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td witdh='8cm'>CNPJ " & cnpjEmpresa & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td>IE " & ieEmpresa & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td>IM " & imEmpresa & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><b>Extrato No. " & numeroCFe & "</b></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><b>CUPOM FISCAL ELETRôNICO</b></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3' >CPF/CNPJ do Consumidor: " & cpfCnpjCliente & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='left'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>#|COD|DESC|QTD|UN|VL UN R$|(VLTR R$)*|VL ITEM</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

            ' Reset so that the first item prints as 1 even after a previous extract left a higher
            ' value.
            numeroItem = 0

            ' Items are visited in ascending ncodigo order, so the printed sequence follows
            ' insertion order. The sale code is concatenated straight into the SQL text.
            drVenda = selecionarSQL("select item_da_venda.ncodigo from item_da_venda where item_da_venda.nvenda = " & codigoDaVenda & " order by item_da_venda.ncodigo")
            While drVenda.Read
                codigoItem = drVenda.Item("ncodigo").ToString
                numeroItem = numeroItem + 1

                ' Loads the item identified by codigoItem and adds its bruto, discount, surcharge
                ' and tax to the module totals. The rows printed below use the values it just set.
                carregarVariaveisItem()

                ' The item line follows the column header above: sequence | product code |
                ' description | quantity | fixed unit "PC" | unit price | (approximate tax) | item
                ' total. The tax value is wrapped in parentheses to match the "(VLTR R$)*" header.
                Dim linhaItem As New StringBuilder

                linhaItem.Append(numeroItem)
                linhaItem.Append(" | ")
                linhaItem.Append(codigoProdutoPeca)
                linhaItem.Append(" | ")
                linhaItem.Append(descricaoItem)
                linhaItem.Append(" | ")
                linhaItem.Append(qtdItem)
                linhaItem.Append(" | ")
                linhaItem.Append("PC")
                linhaItem.Append(" | ")
                linhaItem.Append(valorUnitarioItem)
                linhaItem.Append(" | (")
                linhaItem.Append(valorImpostoItem)
                linhaItem.Append(") | ")
                linhaItem.Append(valorTotalItem)

                ' Three empty rows put vertical space before each item line.
                quebraLinha(htmlVenda)

                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & linhaItem.ToString & "</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

                ' descontoItem is non-empty only when the list price exceeded the price charged.
                ' It is the difference times quantity; for example, list 50 and charged 45 on 2
                ' units gives 10.
                If Not String.IsNullOrEmpty(descontoItem) Then

                    htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                    htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>desconto sobre item (R$): " & descontoItem & "</td>")
                    htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

                End If

                ' A per-item share of the subtotal discount is printed only when the sale has a
                ' subtotal discount and this item's rateioDesconto (ntotal minus nbase_comissao)
                ' is positive. For example, ntotal 90 and base 81 give a share of 9.
                If Not String.IsNullOrEmpty(descontoVenda) Then
                    If CDbl(rateioDesconto) > 0 Then

                        htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                        htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>rateio de desconto sobre subtotal (R$): " & rateioDesconto & "</td>")
                        htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

                    End If
                End If

                ' acrescimoItem is non-empty only when the charged price exceeded the list price,
                ' mirroring the discount case above.
                If Not String.IsNullOrEmpty(acrescimoItem) Then

                    htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                    htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>acréscimo sobre item (R$): " & acrescimoItem & "</td>")
                    htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

                End If

                ' For a surcharge share, rateioAcrescimo is nbase_comissao minus ntotal. It is the
                ' negation of rateioDesconto, so at most one of the two share rows can appear for
                ' an item.
                If Not String.IsNullOrEmpty(acrescimoVenda) Then
                    If CDbl(rateioAcrescimo) > 0 Then

                        htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                        htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>rateio de acréscimo sobre subtotal (R$): " & rateioAcrescimo & "</td>")
                        htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

                    End If
                End If

            End While

            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

            ' The gross-items line appears only when the sale has some adjustment. Without any
            ' adjustment the gross figure would just repeat the TOTAL line.
            If possuiDescontoItemVenda() Or possuiAcrescimoItemVenda() Or possuiDescontoVenda() Or possuiAcrescimoVenda() Then

                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='2' align='right'>Total bruto de itens (R$):</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td align='right'>" & valorBrutoItens & "</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

            End If

            ' These four blocks use the totals accumulated across the whole item loop, so they can
            ' only be emitted after the loop has finished.
            If possuiDescontoItemVenda() Then

                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='2' align='right'>Descontos em itens (R$):</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td align='right'>" & valorDescontoItens & "</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

            End If

            If possuiAcrescimoItemVenda() Then

                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='2' align='right'>Acréscimos em itens (R$):</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td align='right'>" & valorAcrescimoItens & "</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

            End If

            If possuiDescontoVenda() Then

                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='2' align='right'>Desconto de subtotal (R$):</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td align='right'>" & descontoVenda & "</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

            End If

            If possuiAcrescimoVenda() Then

                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='2' align='right'>Acréscimo de subtotal (R$):</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td align='right'>" & acrescimoVenda & "</td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

            End If

            ' The payment row repeats the full sale total against a single payment label. It is
            ' not split across several payment methods.
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr class='espaco'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='2' align='right'><b>TOTAL (R$):</b></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td align='right'><b>" & valorFinalVenda & "</b></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            ' meioPagamento comes from carregarVariaveisVenda, either the fixed store-credit label
            ' or the description resolved by carregarMeioPagamentoVenda.
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='2' align='right'>" & meioPagamento & " (R$):</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td align='right'>" & valorFinalVenda & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>ICMS a ser recolhido conforme LC 123/2006 - Simples Nacional</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>OBSERVACÕES DO CONTRIBUINTE</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>Valor aproximado dos tributos deste cupom R$ " & valorTotalImpostoVenda & " - Fonte: IBPT (conforme Lei Fed.12.741/2012)</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>SAT No. <b>" & numeroSerieSat & "</b></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & dataCFe & " - " & horaCFe & "</td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3' style='font-size: 9px;'><b>" & chaveConsulta & "</b></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><img src='" & linkRelatorio & "codigobarras_venda.png'></td>")
            htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            ' conseguiuGerarQrCode reflects the QR generation attempted during
            ' carregarVariaveisSat. When it is false, the QR row is left out and only the barcode
            ' image is linked.
            If conseguiuGerarQrCode Then
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><img src='" & linkRelatorio & "qrcode_venda.png'></td>")
                htmlVenda.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
            End If
            htmlVenda.AppendLine(Chr(9) & Chr(9) & "</table>")
            htmlVenda.AppendLine(Chr(9) & "</body>")
            htmlVenda.AppendLine("</html>")

            ' Closed only after the HTML is complete. On the error path, the Catch closes it
            ' instead.
            drVenda.Close()

            ' ShowDialog blocks until the viewer is closed, and the form is disposed afterwards.
            FrmBrowser.html = htmlVenda.ToString
            FrmBrowser.Text = "Visualizador de relatórios (Orientação para impressão: retrato)"
            FrmBrowser.ShowDialog()
            FrmBrowser.Dispose()

        Catch ex As Exception

            ' Errors are reported through mostrarErro and not rethrown. The caller cannot tell
            ' whether the extract was shown.
            mostrarErro(ex)

            If Not drVenda Is Nothing Then

                drVenda.Close()

            End If

        End Try

    End Sub

    ''' <summary>
    ''' True only when carregarVariaveisVenda found the item sum above the sale's corrected value.
    ''' </summary>
    Private Function possuiDescontoVenda() As Boolean

        Return (Not String.IsNullOrEmpty(descontoVenda))

    End Function

    Private Function possuiAcrescimoVenda() As Boolean

        Return (Not String.IsNullOrEmpty(acrescimoVenda))

    End Function

    ''' <summary>
    ''' Depends on somatorioDescontoItens being complete. It is meaningful only after every item has
    ''' been loaded.
    ''' </summary>
    Private Function possuiDescontoItemVenda() As Boolean

        Return (somatorioDescontoItens > 0)

    End Function

    Private Function possuiAcrescimoItemVenda() As Boolean

        Return (somatorioAcrescimoItens > 0)

    End Function

    ''' <summary>
    ''' Fills the customer document, the final sale value, the subtotal discount or surcharge, and
    ''' the payment label. The subtotal adjustment compares the sum of item totals with
    ''' nvalor_corrigido: for example, items summing to 100 against a corrected value of 90 give
    ''' descontoVenda 10, a corrected value of 110 gives acrescimoVenda 10, and equal values leave
    ''' both empty.
    ''' </summary>
    Private Sub carregarVariaveisVenda()

        Dim drVenda As Common.DbDataReader = Nothing

        Try

            ' Only the first row is read. If no row exists, the Item call throws and the Catch
            ' reports it, leaving the fields with their earlier values.
            drVenda = selecionarSQL("select venda.nvalor, venda.nvalor_corrigido, venda.ccnpj_cliente from venda where ncodigo = " & codigoDaVenda)
            drVenda.Read()

            ' Only the digits of the stored customer document are kept for printing.
            cpfCnpjCliente = extrairNumeros(drVenda.Item("ccnpj_cliente").ToString)
            valorFinalVenda = formatarNumeroVirgula(drVenda.Item("nvalor_corrigido").ToString)

            drVenda.Close()

            ' The aggregate column is read by the name "sum", so this lookup depends on the
            ' database naming an unaliased SUM column that way.
            drVenda = selecionarSQL("select sum(item_da_venda.ntotal) from item_da_venda, venda where item_da_venda.nvenda = venda.ncodigo and venda.ncodigo = " & codigoDaVenda)
            drVenda.Read()

            ' Formatted first and then parsed back with CDbl below. The formatting result
            ' therefore has to be something CDbl accepts under the current culture.
            Dim somatorioTotalItens As String = formatarNumeroVirgula(drVenda.Item("sum").ToString)

            descontoVenda = ""
            acrescimoVenda = ""

            ' Both values start empty before this comparison, so a sale whose totals match shows
            ' no subtotal adjustment at all.
            If CDbl(somatorioTotalItens) > CDbl(valorFinalVenda) Then
                descontoVenda = formatarNumeroVirgula((CDbl(somatorioTotalItens) - CDbl(valorFinalVenda)).ToString)
            ElseIf CDbl(somatorioTotalItens) < CDbl(valorFinalVenda) Then
                acrescimoVenda = formatarNumeroVirgula((CDbl(valorFinalVenda) - CDbl(somatorioTotalItens)).ToString)
            End If

            drVenda.Close()

            ' Counts receivable rows whose due date differs from the sale date, read back through
            ' the column name "count". Zero means every receivable falls on the sale day.
            drVenda = selecionarSQL("select count(*) from venda, conta_receber where venda.ncodigo = " & codigoDaVenda.ToString & " and venda.ncodigo = conta_receber.nvenda and venda.ddata <> conta_receber.dvencimento")
            drVenda.Read()

            Dim possuiParcelamento As Integer = CInt(drVenda.Item("count"))

            drVenda.Close()

            ' Sales with any receivable dated later get the fixed store-credit label without
            ' looking at payment methods. Otherwise the payment method is looked up from the
            ' settlement records.
            If possuiParcelamento = 0 Then
                carregarMeioPagamentoVenda()
            Else
                meioPagamento = "Crédito Loja"
            End If

        Catch ex As Exception

            mostrarErro(ex)

            If Not drVenda Is Nothing Then

                drVenda.Close()

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Reads establishment row 1 joined to its city and stores the display fields. Names and
    ''' address are upper-cased for printing, while CNPJ and IE are kept as stored.
    ''' </summary>
    Private Sub carregarVariaveisEstabelecimento()

        Dim drEstabelecimento As Common.DbDataReader = Nothing

        Try

            ' The inner join to cidade means an establishment without a matching city yields no
            ' row. Read then returns false and the first Item call throws into the Catch.
            drEstabelecimento = selecionarSQL("select estabelecimento.cfantasia, estabelecimento.crazaosocial, estabelecimento.cendereco, estabelecimento.cnumero, estabelecimento.cbairro, estabelecimento.ccnpj, estabelecimento.cie, estabelecimento.cim, cidade.cnome, cidade.cuf from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo and estabelecimento.ncodigo = 1")
            drEstabelecimento.Read()

            nomeFantasia = drEstabelecimento.Item("cfantasia").ToString.ToUpper
            razaoSocial = drEstabelecimento.Item("crazaosocial").ToString.ToUpper
            enderecoEmpresa = drEstabelecimento.Item("cendereco").ToString.ToUpper
            numeroEmpresa = drEstabelecimento.Item("cnumero").ToString.ToUpper
            bairroEmpresa = drEstabelecimento.Item("cbairro").ToString.ToUpper
            cnpjEmpresa = drEstabelecimento.Item("ccnpj").ToString
            ieEmpresa = drEstabelecimento.Item("cie").ToString
            ' IM is always blank here, so the IM cell on both extracts shows only its label.
            imEmpresa = ""

            drEstabelecimento.Close()

        Catch ex As Exception

            mostrarErro(ex)

            If Not drEstabelecimento Is Nothing Then

                drEstabelecimento.Close()

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Loads the item named by codigoItem, sets its display and money fields, and adds its values
    ''' to the module running totals. It has to be called exactly once per item, because the totals
    ''' grow on every call.
    ''' </summary>
    Private Sub carregarVariaveisItem()

        Dim drItensDaVenda As Common.DbDataReader = Nothing

        Try

            ' Joins the item to its piece, product, brand, subgroup and group. An item missing any
            ' of those links returns no row and ends in the Catch.
            drItensDaVenda = selecionarSQL("select item_da_venda.npeca, item_da_venda.nqtde, item_da_venda.nunitario, item_da_venda.ntotal, item_da_venda.nbase_comissao, peca.npreco_venda_vista, peca.ccor, peca.ctamanho, produto.cmodelo, produto.cncm, subgrupo.cdescricao as descsub, marca.cnome as nomemarca from item_da_venda, peca, produto, marca, subgrupo, grupo where item_da_venda.ncodigo = " & codigoItem & " and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and subgrupo.ngrupo = grupo.ncodigo")
            drItensDaVenda.Read()

            codigoProdutoPeca = drItensDaVenda.Item("npeca").ToString
            ' The description is built as subgroup, brand, model, colour and size separated by
            ' spaces and upper-cased. Empty parts still leave their separating spaces.
            descricaoItem = (drItensDaVenda.Item("descsub").ToString & " " & drItensDaVenda.Item("nomemarca").ToString & " " & drItensDaVenda.Item("cmodelo").ToString & " " & drItensDaVenda.Item("ccor").ToString & " " & drItensDaVenda.Item("ctamanho").ToString).ToUpper
            qtdItem = drItensDaVenda.Item("nqtde").ToString
            valorUnitarioItem = formatarNumeroVirgula(drItensDaVenda.Item("npreco_venda_vista").ToString)

            Dim codigoNCM As String = drItensDaVenda.Item("cncm").ToString

            ' The gross value uses the cash list price rather than the price charged. For example,
            ' a list price of 50 on quantity 2 gives 100 regardless of any discount.
            Dim valorBrutoItem As Double = CDbl(valorUnitarioItem) * CDbl(qtdItem)

            valorTotalItem = formatarNumeroVirgula(drItensDaVenda.Item("ntotal").ToString)
            ' nbase_comissao is the item value after the subtotal adjustment has been shared out.
            ' It is the base for the tax estimate and for the share rows.
            valorFinalItem = formatarNumeroVirgula(drItensDaVenda.Item("nbase_comissao").ToString)
            somatorioBrutoItens = somatorioBrutoItens + valorBrutoItem


            ' An item without an NCM code contributes zero tax.
            Dim valorImposto As Double = 0
            If Not String.IsNullOrEmpty(codigoNCM) Then

                ' getAliquotaItem returns at least three rates, and all three are passed together
                ' with the item's final value to getCalculoImpostoItem.
                Dim aliquotas() As Double = getAliquotaItem(codigoNCM)
                valorImposto = getCalculoImpostoItem(CDbl(valorFinalItem), aliquotas(0), aliquotas(1), aliquotas(2))

            End If
            ' Both the per-item figure and the running sale figure are refreshed on every call, so
            ' the footer shows the total of all items after the loop.
            valorImpostoItem = formatarNumeroVirgula(valorImposto.ToString)
            valorImpostoVenda = valorImpostoVenda + valorImposto
            valorTotalImpostoVenda = formatarNumeroVirgula(valorImpostoVenda.ToString)

            ' Re-formatted after each item, so the value printed after the loop covers every item.
            valorBrutoItens = formatarNumeroVirgula(somatorioBrutoItens.ToString)

            ' Cleared first so that a previous item's discount or surcharge never carries over to
            ' an item priced exactly at list.
            descontoItem = ""
            acrescimoItem = ""

            ' Compares list price with the unit price charged and multiplies the gap by quantity.
            ' For example, list 40 and charged 44 on 3 units gives a surcharge of 12.
            If CDbl(drItensDaVenda.Item("npreco_venda_vista")) > CDbl(drItensDaVenda.Item("nunitario")) Then
                descontoItem = formatarNumeroVirgula(CStr((CDbl(drItensDaVenda.Item("npreco_venda_vista")) - CDbl(drItensDaVenda.Item("nunitario"))) * CDbl(drItensDaVenda.Item("nqtde").ToString)))
            ElseIf CDbl(drItensDaVenda.Item("npreco_venda_vista")) < CDbl(drItensDaVenda.Item("nunitario")) Then
                acrescimoItem = formatarNumeroVirgula(CStr((CDbl(drItensDaVenda.Item("nunitario")) - CDbl(drItensDaVenda.Item("npreco_venda_vista"))) * CDbl(drItensDaVenda.Item("nqtde").ToString)))
            End If

            ' Both shares are always computed, one as the negation of the other. The caller
            ' decides which to print by sign and by whether the sale has a subtotal discount or
            ' surcharge.
            rateioDesconto = formatarNumeroVirgula(CStr(CDbl(drItensDaVenda.Item("ntotal")) - CDbl(drItensDaVenda.Item("nbase_comissao"))))
            rateioAcrescimo = formatarNumeroVirgula(CStr(CDbl(drItensDaVenda.Item("nbase_comissao")) - CDbl(drItensDaVenda.Item("ntotal"))))


            ' Parsed back from the formatted string, so the running totals use the same rounding
            ' that is printed on the extract.
            If Not String.IsNullOrEmpty(descontoItem) Then
                somatorioDescontoItens = somatorioDescontoItens + CDbl(descontoItem)
            End If

            If Not String.IsNullOrEmpty(acrescimoItem) Then
                somatorioAcrescimoItens = somatorioAcrescimoItens + CDbl(acrescimoItem)
            End If

            valorDescontoItens = formatarNumeroVirgula(somatorioDescontoItens.ToString)
            valorAcrescimoItens = formatarNumeroVirgula(somatorioAcrescimoItens.ToString)

            drItensDaVenda.Close()

        Catch ex As Exception

            mostrarErro(ex)

            If Not drItensDaVenda Is Nothing Then

                drItensDaVenda.Close()

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Resolves the printed payment label from the first settlement found for the sale. SAT code
    ''' "03" and "99" map to fixed labels, and any other code prints the payment method's own
    ''' description.
    ''' </summary>
    Private Sub carregarMeioPagamentoVenda()

        Dim drMeioPagamento As Common.DbDataReader = Nothing

        Try

            ' The query has no ORDER BY, so when a sale was settled with several methods, the row
            ' read first is not fixed.
            drMeioPagamento = selecionarSQL("select forma_pagto.cdescricao, forma_pagto.cmeio_pagto_sat from forma_pagto, baixa_conta_receber, conta_receber, venda where forma_pagto.ncodigo = baixa_conta_receber.nforma_pagto and baixa_conta_receber.nconta_receber = conta_receber.ncodigo and conta_receber.nvenda = venda.ncodigo and venda.ncodigo = " & codigoDaVenda.ToString)
            drMeioPagamento.Read()

            ' An absent value becomes an empty string here, which falls through to the description
            ' branch.
            Dim meioPagamentoSat As String = drMeioPagamento.Item("cmeio_pagto_sat").ToString

            ' Compared as exact strings, so "3" or " 03" would not match and would show the
            ' description instead.
            If meioPagamentoSat.Equals("03") Then
                meioPagamento = "Cartão de Crédito"
            ElseIf meioPagamentoSat.Equals("99") Then
                meioPagamento = "Outros"
            Else
                meioPagamento = drMeioPagamento.Item("cdescricao").ToString
            End If

            drMeioPagamento.Close()

        Catch ex As Exception

            mostrarErro(ex)

            If Not drMeioPagamento Is Nothing Then

                drMeioPagamento.Close()

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Parses a pipe-delimited SAT return, fills the key, serial, number, date and time fields, and
    ''' requests QR and barcode generation. At least twelve fields are needed: index 7 timestamp, 8
    ''' key, 9 total, 10 customer document and 11 QR signature. A shorter return throws
    ''' IndexOutOfRangeException, and nothing here catches it. isVenda is passed straight through to
    ''' the two image generators.
    ''' </summary>
    Private Sub carregarVariaveisSat(ByVal retorno As String, ByVal isVenda As Boolean)

        ' Empty fields survive the split, so positions stay fixed even when a middle field such as
        ' the customer document is blank.
        Dim elementos As String() = Regex.Split(retorno, "\|")

        ' Any "CFe" text is removed from the key field before it is sliced, printed or encoded.
        chaveConsulta = elementos(8).Replace("CFe", "")
        ' The serial is the 9 characters starting at offset 22 of the key, and the extract number
        ' is the 6 characters starting at offset 31. The key must be at least 37 characters long
        ' or Substring throws.
        numeroSerieSat = chaveConsulta.Substring(22).Substring(0, 9)
        numeroCFe = chaveConsulta.Substring(31).Substring(0, 6)

        ' The timestamp is kept raw for the QR content and also parsed by carregarDataHora.
        Dim timeStamp As String = elementos(7)
        Dim sdValorTotalCFe As String = elementos(9)

        ' This local hides the module-level field of the same name. The customer document printed
        ' on the extract still comes from carregarVariaveisVenda.
        Dim cpfCnpjCliente As String = elementos(10)

        Dim assinaturaQrCode As String = elementos(11)

        ' The QR content is key|timestamp|total|document|signature. The separator after the
        ' document is always written, so an absent document yields two adjacent pipes rather than
        ' a missing field.
        Dim sdConteudoQrCode As New StringBuilder

        sdConteudoQrCode.Append(chaveConsulta)
        sdConteudoQrCode.Append("|")
        sdConteudoQrCode.Append(timeStamp)
        sdConteudoQrCode.Append("|")
        sdConteudoQrCode.Append(sdValorTotalCFe)
        sdConteudoQrCode.Append("|")
        If Not String.IsNullOrEmpty(cpfCnpjCliente) Then
            sdConteudoQrCode.Append(cpfCnpjCliente)
        End If
        sdConteudoQrCode.Append("|")
        sdConteudoQrCode.Append(assinaturaQrCode)

        ' Both generators get the unspaced key. The spacing loop below only changes the printed
        ' form.
        Call gerarQRCode(sdConteudoQrCode.ToString, isVenda)
        Call gerarCodigoBarras(chaveConsulta, isVenda)
        ' Sets dataCFe and horaCFe from the raw timestamp.
        carregarDataHora(timeStamp)

        ' A space is inserted before every group of four characters, starting at index 0. For
        ' example, "ABCDEFGH" becomes " ABCD EFGH", leading space included.
        Dim charsChave() As Char = chaveConsulta.ToCharArray
        Dim chaveComEspacos As New StringBuilder

        For i As Integer = 0 To charsChave.Length - 1
            If i Mod 4 = 0 Then
                chaveComEspacos.Append(" ")
            End If
            chaveComEspacos.Append(charsChave(i))
        Next

        chaveConsulta = chaveComEspacos.ToString

    End Sub

    ''' <summary>
    ''' Splits a compact timestamp by position: characters 0-3 year, 4-5 month, 6-7 day, 8-9 hour,
    ''' 10-11 minute and the rest seconds. The result is re-formatted as day/month/year and 24-hour
    ''' time.
    ''' </summary>
    Private Sub carregarDataHora(ByVal timeStamp As String)

        ' The timestamp must have at least 8 characters. The time part is everything after them.
        Dim sdData As String = timeStamp.Substring(0, 8)
        Dim sdHorario As String = timeStamp.Substring(8)

        ' CInt throws on non-digits, and the Date constructor throws on an impossible value such
        ' as month 13.
        Dim ano As Integer = CInt(sdData.Substring(0, 4))
        Dim mes As Integer = CInt(sdData.Substring(4).Substring(0, 2))
        Dim dia As Integer = CInt(sdData.Substring(6))

        Dim hora As Integer = CInt(sdHorario.Substring(0, 2))
        Dim minuto As Integer = CInt(sdHorario.Substring(2).Substring(0, 2))
        Dim segundo As Integer = CInt(sdHorario.Substring(4))

        ' Building a real Date validates the parts before formatting. The display order also no
        ' longer depends on how the raw text was laid out.
        Dim dataHoraEmissao As New Date(ano, mes, dia, hora, minuto, segundo)

        dataCFe = Format(dataHoraEmissao, "dd/MM/yyyy")
        horaCFe = Format(dataHoraEmissao, "HH:mm:ss")

    End Sub

    ''' <summary>
    ''' Appends three empty rows as a vertical gap inside the receipt table. The caller must already
    ''' have opened the table.
    ''' </summary>
    Private Sub quebraLinha(ByVal html As StringBuilder)

        html.AppendLine("<tr><td></td></tr>")
        html.AppendLine("<tr><td></td></tr>")
        html.AppendLine("<tr><td></td></tr>")

    End Sub

    ''' <summary>
    ''' Builds the cancellation extract. The upper block describes the cancelled sale and the lower
    ''' block describes the cancellation CF-e. Both use the same module fields, so
    ''' carregarVariaveisSat runs once with the sale return before the upper block and again with
    ''' the cancellation return before the lower block. This routine has no Try, so parse or
    ''' database errors propagate to the caller.
    ''' </summary>
    Public Sub gerarExtratoCancelamento(ByVal codigoVenda As String, ByVal retornoVendaSat As String, ByVal retornoCancelamentoSat As String)

        codigoDaVenda = codigoVenda
        Dim linkRelatorio As String = "file:///" & Environment.CurrentDirectory & "\relatorio\"

        ' The header's extract number is taken from this first parse. It therefore shows the
        ' sale's number, not the cancellation's.
        carregarVariaveisSat(retornoVendaSat, True)
        carregarVariaveisVenda()
        ' The per-item accumulators are not reset or used here. Only the sale totals, payment data
        ' and company fields are needed for this page.
        carregarVariaveisEstabelecimento()

        Dim htmlCancelamento As New StringBuilder
        htmlCancelamento.AppendLine("<html>")
        htmlCancelamento.AppendLine(Chr(9) & "<head>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & "<style type='text/css'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "body { font-family: Courier New; }")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "table { table-layout: fixed; width: 7cm; }")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "table td { overflow:hidden; word-wrap: break-word; font-size: xx-small; }")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "hr { border-color: black; border-style: dashed; border-width: 0px 0px 1px 0px; }")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & "</style>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
        htmlCancelamento.AppendLine(Chr(9) & "</head>")
        htmlCancelamento.AppendLine(Chr(9) & "<body>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & "<table border='0'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr><td> </td></tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & nomeFantasia & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & razaoSocial & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & enderecoEmpresa & " - " & numeroEmpresa & " - " & bairroEmpresa & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td>CNPJ " & cnpjEmpresa & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td>IE " & ieEmpresa & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td>IM " & imEmpresa & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><b>Extrato No. " & numeroCFe & "</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><b>CUPOM FISCAL ELETRôNICO - SAT</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><b>CANCELAMENTO</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

        ' Upper block: the fields still hold the values from the sale return.
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><b>DADOS DO CUPOM FISCAL ELETRÔNICO CANCELADO</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

        ' Spacer rows separate the section title from the customer and total lines.
        quebraLinha(htmlCancelamento)

        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3' >CPF/CNPJ do Consumidor: " & cpfCnpjCliente & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><b>TOTAL (R$): " & valorFinalVenda & "</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

        quebraLinha(htmlCancelamento)

        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>SAT No. <b>" & numeroSerieSat & "</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & dataCFe & " - " & horaCFe & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3' style='font-size: 9px;'><b>" & chaveConsulta & "</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><img src='" & linkRelatorio & "codigobarras_venda.png'></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        ' This check sees the QR result from the sale-return parse, because the second parse has
        ' not happened yet.
        If conseguiuGerarQrCode Then
            htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><img src='" & linkRelatorio & "qrcode_venda.png'></td>")
            htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        End If
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><hr></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")

        ' Overwrites chaveConsulta, numeroSerieSat, numeroCFe, dataCFe and horaCFe with the
        ' cancellation's values. Every row below this point therefore describes the cancellation,
        ' and the rows above are not affected because their text is already appended.
        carregarVariaveisSat(retornoCancelamentoSat, False)

        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><b>DADOS DO CUPOM FISCAL ELETRÔNICO DE CANCELAMENTO</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>SAT No. <b>" & numeroSerieSat & "</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'>" & dataCFe & " - " & horaCFe & "</td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3' style='font-size: 9px;'><b>" & chaveConsulta & "</b></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
        ' The lower block links the "_cancelamento" image files, produced by the isVenda False
        ' call above, instead of the sale's "_venda" files.
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><img src='" & linkRelatorio & "codigobarras_cancelamento.png'></td>")
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        If conseguiuGerarQrCode Then
            htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "<tr align='center'>")
            htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & Chr(9) & "<td colspan='3'><img src='" & linkRelatorio & "qrcode_cancelamento.png'></td>")
            htmlCancelamento.AppendLine(Chr(9) & Chr(9) & Chr(9) & "</tr>")
        End If
        htmlCancelamento.AppendLine(Chr(9) & Chr(9) & "</table>")
        htmlCancelamento.AppendLine(Chr(9) & "</body>")
        htmlCancelamento.AppendLine("</html>")

        ' Shown modally in the same viewer as the sale extract, then disposed once the dialog
        ' closes.
        FrmBrowser.html = htmlCancelamento.ToString
        FrmBrowser.Text = "Visualizador de relatórios (Orientação para impressão: retrato)"
        FrmBrowser.ShowDialog()
        FrmBrowser.Dispose()

    End Sub

    ''' <summary>
    ''' Writes one XML file per non-cancelled sale ('V' type) dated between the two dates inclusive
    ''' that has a SAT sale return. The XML is base64 in field 6 of the stored return, and the file
    ''' is named after field 8, into the folder caminho. Sales are processed in date and time order.
    ''' An error stops the export, and files already written remain.
    ''' </summary>
    Public Sub exportarSATs(ByVal caminho As String, ByVal dataInicial As String, ByVal dataFinal As String)

        Dim sqlSat As String
        Dim drSat As Common.DbDataReader = Nothing
        Dim drRetorno As Common.DbDataReader = Nothing
        Dim conexao As Common.DbConnection = Nothing

        Try

            conexao = getConexao()

            ' The cancellation return must be null, so cancelled sales go to
            ' exportarSATsCancelados instead of this export.
            sqlSat = "select ncodigo from venda where venda.ctipo = 'V' and venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null order by venda.ddata, venda.thora"
            drSat = selecionarSQL(sqlSat)

            While drSat.Read

                ' The outer reader only supplies codes. The full return text is fetched per sale
                ' with a command on the connection from getConexao while drSat is still open.
                sqlSat = "select cretorno_venda_sat from venda where ncodigo = " & drSat.Item("ncodigo").ToString

                ' A new command is created for each row, and its reader is closed before the next
                ' row is read.
                Dim cmdRetorno As Common.DbCommand = conexao.CreateCommand
                cmdRetorno.CommandText = sqlSat
                drRetorno = cmdRetorno.ExecuteReader
                drRetorno.Read()

                Dim retornoVendaSat As String = drRetorno.Item("cretorno_venda_sat").ToString

                drRetorno.Close()

                ' Field 8 here is taken without removing "CFe", so the file name keeps whatever
                ' prefix the stored key has.
                Dim chaveSat As String = getCampo(retornoVendaSat, 8)
                Dim xmlSat As String = getCampo(retornoVendaSat, 6)

                ' File.CreateText overwrites an existing file of the same name, so two returns
                ' with the same key leave only the last one.
                Dim arquivoXml As IO.StreamWriter = IO.File.CreateText(caminho & "\" & chaveSat & ".xml")
                ' The field is base64; its bytes are decoded as UTF-8 and the text is written back
                ' out through CreateText's UTF-8 writer. Invalid base64 throws FormatException
                ' into the Catch.
                arquivoXml.Write(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(xmlSat)))
                arquivoXml.Close()

            End While

            ' Reached only if every row succeeded. On failure, the Catch closes the readers and
            ' the connection.
            drSat.Close()

            conexao.Close()

        Catch ex As Exception

            ' Errors are shown and swallowed, so the caller cannot tell how many files were
            ' written.
            mostrarErro(ex)

            If Not drSat Is Nothing Then
                drSat.Close()
            End If

            If Not drRetorno Is Nothing Then
                drRetorno.Close()
            End If

            If Not conexao Is Nothing Then
                conexao.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Same export as exportarSATs but for cancelled sales. It reads cretorno_cancelamento_sat, so
    ''' each file holds the cancellation XML named after the cancellation's key.
    ''' </summary>
    Public Sub exportarSATsCancelados(ByVal caminho As String, ByVal dataInicial As String, ByVal dataFinal As String)

        Dim sqlSat As String
        Dim drSat As Common.DbDataReader = Nothing
        Dim conexao As Common.DbConnection = Nothing

        Try

            conexao = getConexao()

            ' The only filter difference from exportarSATs is "is not null" on the cancellation
            ' return, so each sale in the range goes to exactly one of the two exports.
            sqlSat = "select ncodigo from venda where venda.ctipo = 'V' and venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is not null order by venda.ddata, venda.thora"
            drSat = selecionarSQL(sqlSat)

            While drSat.Read

                sqlSat = "select cretorno_cancelamento_sat from venda where ncodigo = " & drSat.Item("ncodigo").ToString

                Dim cmdRetorno As Common.DbCommand = conexao.CreateCommand
                cmdRetorno.CommandText = sqlSat
                Dim drRetorno As Common.DbDataReader = cmdRetorno.ExecuteReader
                drRetorno.Read()

                ' Despite the variable name, this holds the cancellation return. Fields 8 and 6
                ' are taken from it in the same positions as in the sale export.
                Dim retornoVendaSat As String = drRetorno.Item("cretorno_cancelamento_sat").ToString

                drRetorno.Close()

                ' The key comes from the cancellation return, so the file name differs from the
                ' sale's own exported XML rather than overwriting it.
                Dim chaveSat As String = getCampo(retornoVendaSat, 8)
                Dim xmlSat As String = getCampo(retornoVendaSat, 6)

                Dim arquivoXml As IO.StreamWriter = IO.File.CreateText(caminho & "\" & chaveSat & ".xml")
                arquivoXml.Write(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(xmlSat)))
                arquivoXml.Close()

            End While

            drSat.Close()
            conexao.Close()

        Catch ex As Exception

            mostrarErro(ex)

            If Not drSat Is Nothing Then
                drSat.Close()
            End If

            If Not conexao Is Nothing Then
                conexao.Close()
            End If

        End Try


    End Sub

End Module
