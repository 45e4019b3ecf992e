''' <summary>
''' Builds the XML requests a SAT device takes for a stored sale and for its cancellation, and saves
''' the device's replies back on the sale row. gerarXMLSat checks the sale number, fills
''' module-level fields through the carregar routines, and then writes each element from those
''' fields through the criarTag routines, so loading must come before writing. Item fields are
''' reloaded for each item row just before that item's det is written. Tax is summed into shared
''' fields while each det is written, so total can only follow the last item. The cancellation
''' request reuses criarTagIde and criarTagDest after setting the destination fields itself.
''' </summary>
Public Module ModuloGeradorXmlSAT

    ''' <summary>
    ''' Written as the versaoDadosEnt attribute of infCFe in the sale request.
    ''' </summary>
    Private Const VERSAO_DADOS As String = "0.07"

    Private codigoVenda As String
    Private meioPagamento As String
    Private cFop As String
    Private valorFinalVenda As String
    Private valorDescontoVenda As String
    Private valorAcrescimoVenda As String
    ''' <summary>
    ''' Running tax sum over the items of the current sale. gerarXMLSat resets it to zero, and
    ''' calcularValorCampovItem12741 adds to it once per item.
    ''' </summary>
    Private valorImpostoVenda As Double
    ''' <summary>
    ''' Formatted copy of valorImpostoVenda, rewritten after each item, so when criarTagTotal runs
    ''' it holds the sum for every item written.
    ''' </summary>
    Private valorTotalImpostoVenda As String

    Private cpfCnpjCliente As String
    Private cnpjEmitente As String
    Private inscricaoEstadualEmitente As String
    Private destinatarioPessoaFisica As Boolean
    Private razaoSocialDestinatario As String

    Private codigoItemVenda As String
    ''' <summary>
    ''' nItem counter for det elements, counted from 1 in the order items are read.
    ''' </summary>
    Private sequenciaAtualItemVenda As Integer
    Private codigoProdutoPeca As String
    Private codigoEanPeca As String
    Private descricaoPeca As String
    Private ncmPeca As String
    Private quantidadeComercialItemVenda As String
    Private valorUnitarioItemVenda As String
    Private valorFinalItemVenda As String
    Private origemMercadoria As String
    Private csosnMercadoria As String
    Private acrescimosItemVenda As String
    Private descontosItemVenda As String
    Private valorImpostoIBPT As String
    ''' <summary>
    ''' Compared with the literal "Sim" here and in carregarVariaveisItem. Any other text leaves out
    ''' cEAN.
    ''' </summary>
    Private usarCodigoEanPeca As String

    ''' <summary>
    ''' Returns the full CFe sale document as a string and also writes it to satvenda.xml. Any
    ''' failure is shown once here and thrown again, so no partial document is returned.
    ''' </summary>
    Public Function gerarXMLSat(venda As String) As String
        codigoVenda = venda
        valorImpostoVenda = 0

        Dim stringwriter As New System.IO.StringWriter
        Dim xml As New Xml.XmlTextWriter(stringwriter)
        Dim consulta As Common.DbDataReader = Nothing

        Try
            Dim numeroVenda As Long
            ' Leading and trailing spaces are allowed and the invariant culture is used, so " 42 "
            ' gives 42. "4a" or an empty string throws before any query runs.
            If Not Long.TryParse(venda, Globalization.NumberStyles.AllowLeadingWhite Or Globalization.NumberStyles.AllowTrailingWhite, Globalization.CultureInfo.InvariantCulture, numeroVenda) Then
                Throw New Exception("O código da venda não é um código válido.")
            End If
            ' Puts the number back into canonical text, so "0042" becomes "42" before it goes into
            ' every query that uses codigoVenda.
            codigoVenda = numeroVenda.ToString(Globalization.CultureInfo.InvariantCulture)

            ModuloInicial.carregarParametrosUsuario()

            ' Sale totals, payment means and client document come first. The emitter and the
            ' destination name follow, and each only fills fields that the tag writers read later.
            carregarVariaveisVenda()

            carregarVariaveisEmitente()

            carregarVariaveisDestinatario()

            ' CFe and infCFe stay open until the two WriteEndElement calls after pgto, so every
            ' child written in between lands inside infCFe.
            xml.WriteStartElement("CFe")

            xml.WriteStartElement("infCFe")

            xml.WriteAttributeString("versaoDadosEnt", VERSAO_DADOS)

            criarTagIde(xml)

            criarTagEmit(xml)

            criarTagDest(xml)

            ' Reset so the first item of each call gets nItem 1, even when an earlier call left
            ' the counter higher.
            sequenciaAtualItemVenda = 0
            ' Ordering by item code keeps the nItem numbering stable. A sale with items 17, 9 and
            ' 30 gets nItem 1, 2 and 3 for 9, 17 and 30.
            consulta = ModuloDataBase.selecionarSQL("select item_da_venda.ncodigo from item_da_venda where item_da_venda.nvenda = " + codigoVenda + " order by item_da_venda.ncodigo")
            While consulta.Read
                codigoItemVenda = consulta("ncodigo").ToString
                sequenciaAtualItemVenda = sequenciaAtualItemVenda + 1

                ' Overwrites the previous item's fields, so criarTagDet has to run right after it
                ' inside the same pass.
                carregarVariaveisItem()

                criarTagDet(xml, sequenciaAtualItemVenda)
            End While

            ' Must follow the loop, because vCFeLei12741 is the tax sum built while the det
            ' elements were written.
            criarTagTotal(xml)

            criarTagPgto(xml)

            xml.WriteEndElement()

            xml.WriteEndElement()

            ' Pushes the buffered output into the StringWriter before its text is read.
            xml.Flush()

            ' The declaration is added as text because WriteStartDocument is never called, so the
            ' writer emits none of its own.
            Dim strXML as String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>" + stringwriter.ToString()

            stringwriter.Close()
            xml.Close()
            consulta.Close()

            ' Each call overwrites satvenda.xml in the process's current directory with the same
            ' text it returns.
            Dim SW As System.IO.StreamWriter = System.IO.File.CreateText(System.Environment.CurrentDirectory & "\" & "satvenda.xml")
            SW.Write(strXML)
            SW.Close()

            Return strXML
        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            ' The reader is closed here as well, because an error inside the item loop leaves the
            ' items reader open.
            If consulta IsNot Nothing Then consulta.Close()
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Shared by the sale and the cancellation request. The CNPJ and signAC come from
    ''' ModuloInicial.config, and the register number is fixed at "001".
    ''' </summary>
    Private Sub criarTagIde(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("ide")
        xml.WriteElementString("CNPJ", ModuloInicial.config.cnpjSoftwareHouse)
        xml.WriteElementString("signAC", ModuloInicial.config.assinaturaVinculacaoSat)
        xml.WriteElementString("numeroCaixa", "001")
        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes the emitter's CNPJ and the IE digits that carregarVariaveisEmitente loaded, with a
    ''' fixed indRatISSQN of "N".
    ''' </summary>
    Private Sub criarTagEmit(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("emit")
        xml.WriteElementString("CNPJ", cnpjEmitente)
        xml.WriteElementString("IE", inscricaoEstadualEmitente)
        xml.WriteElementString("indRatISSQN", "N")
        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' The CPF check runs first, so the document goes out as CNPJ only when it fails as a CPF and
    ''' passes as a CNPJ. If it passes neither, or is empty, no document element is written, while
    ''' dest itself is always written, even empty.
    ''' </summary>
    Private Sub criarTagDest(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("dest")
        If Not String.IsNullOrEmpty(cpfCnpjCliente) Then
            If ModuloValidacoes.validarCPF(cpfCnpjCliente) Then
                xml.WriteElementString("CPF", cpfCnpjCliente)
            ElseIf ModuloValidacoes.validarCNPJ(cpfCnpjCliente) Then
                xml.WriteElementString("CNPJ", cpfCnpjCliente)
            End If
        End If
        If Not String.IsNullOrEmpty(razaoSocialDestinatario) Then
            xml.WriteElementString("xNome", razaoSocialDestinatario)
        End If
        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' nItem takes the caller's counter, and prod has to come before imposto inside det.
    ''' </summary>
    Private Sub criarTagDet(xml As System.Xml.XmlTextWriter, sequencial As Integer)
        xml.WriteStartElement("det")
        xml.WriteAttributeString("nItem", sequencial.ToString)

        criarTagProd(xml)

        criarTagImposto(xml)
        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' cProd, xProd and NCM hold the current item's values. uCom is always "PC", and vUnCom is the
    ''' cash price, not the price the item sold for.
    ''' </summary>
    Private Sub criarTagProd(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("prod")
        xml.WriteElementString("cProd", codigoProdutoPeca)
        If usarCodigoEanPeca = "Sim" Then
            xml.WriteElementString("cEAN", codigoEanPeca)
        End If
        xml.WriteElementString("xProd", descricaoPeca)
        xml.WriteElementString("NCM", ncmPeca)
        xml.WriteElementString("CFOP", cFop)
        xml.WriteElementString("uCom", "PC")
        xml.WriteElementString("qCom", quantidadeComercialItemVenda)
        xml.WriteElementString("vUnCom", valorUnitarioItemVenda)
        xml.WriteElementString("indRegra", "A")
        ' At most one of vDesc and vOutro appears, because carregarVariaveisItem fills only one of
        ' them and clears both first.
        If Not String.IsNullOrEmpty(descontosItemVenda) Then
            xml.WriteElementString("vDesc", descontosItemVenda)
        End If
        If Not String.IsNullOrEmpty(acrescimosItemVenda) Then
            xml.WriteElementString("vOutro", acrescimosItemVenda)
        End If
        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' The tax step runs here, so each det adds its item's tax to the sale total exactly once.
    ''' </summary>
    Private Sub criarTagImposto(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("imposto")

        calcularValorCampovItem12741()
        xml.WriteElementString("vItem12741", valorImpostoIBPT)

        criarTagICSM(xml)

        criarTagPIS(xml)

        criarTagCOFINS(xml)

        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Every item goes in the ICMSSN102 group, whatever its CSOSN. Only Orig and CSOSN vary, taken
    ''' from the product.
    ''' </summary>
    Private Sub criarTagICSM(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("ICMS")
        xml.WriteStartElement("ICMSSN102")
        xml.WriteElementString("Orig", origemMercadoria)
        xml.WriteElementString("CSOSN", csosnMercadoria)
        xml.WriteEndElement()
        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' PIS and COFINS carry the same fixed CST for every item.
    ''' </summary>
    Private Sub criarTagPIS(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("PIS")
        xml.WriteStartElement("PISSN")
        xml.WriteElementString("CST", "49")
        xml.WriteEndElement()
        xml.WriteEndElement()
    End Sub

    Private Sub criarTagCOFINS(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("COFINS")
        xml.WriteStartElement("COFINSSN")
        xml.WriteElementString("CST", "49")
        xml.WriteEndElement()
        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' A discount wins over a surcharge. When the sale total equals the item sum, both are empty
    ''' and DescAcrEntr is left out.
    ''' </summary>
    Private Sub criarTagTotal(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("total")
        If Not String.IsNullOrEmpty(valorDescontoVenda) Then
            xml.WriteStartElement("DescAcrEntr")
            xml.WriteElementString("vDescSubtot", valorDescontoVenda)
            xml.WriteEndElement()
        ElseIf Not String.IsNullOrEmpty(valorAcrescimoVenda) Then
            xml.WriteStartElement("DescAcrEntr")
            xml.WriteElementString("vAcresSubtot", valorAcrescimoVenda)
            xml.WriteEndElement()
        End If
        xml.WriteElementString("vCFeLei12741", valorTotalImpostoVenda)
        ' WriteFullEndElement always writes a separate </total> tag, never the short form.
        xml.WriteFullEndElement()
    End Sub

    ''' <summary>
    ''' A single MP entry carries the whole corrected sale value under the payment means chosen in
    ''' carregarVariaveisVenda.
    ''' </summary>
    Private Sub criarTagPgto(xml As System.Xml.XmlTextWriter)
        xml.WriteStartElement("pgto")
        xml.WriteStartElement("MP")
        xml.WriteElementString("cMP", meioPagamento)
        xml.WriteElementString("vMP", valorFinalVenda)
        xml.WriteEndElement()
        xml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Tax for the current item uses the IBPT rates for its NCM on the item's commission base. A
    ''' base of 100 with rates 4.2, 18 and 0 gives 22.2, which is added to the sale sum.
    ''' </summary>
    Private Sub calcularValorCampovItem12741()

        Dim aliquota As Double() = getAliquotaItem(ncmPeca)

        ' valorFinalItemVenda was made by Double.ToString and is read back with CDbl. Both steps
        ' use the current culture.
        Dim impostoNoItem As Double = getCalculoImpostoItem(CDbl(valorFinalItemVenda), aliquota(0), aliquota(1), aliquota(2))

        valorImpostoVenda = valorImpostoVenda + impostoNoItem
        valorTotalImpostoVenda = ModuloUteisNFe.formatarNumero(valorImpostoVenda.ToString)
        valorImpostoIBPT = ModuloUteisNFe.formatarNumero(impostoNoItem.ToString())
    End Sub

    ''' <summary>
    ''' Loads the sale's CFOP, corrected value and client document, then works out the sale-level
    ''' discount or surcharge and the payment means.
    ''' </summary>
    Private Sub carregarVariaveisVenda()
        Dim consulta as Common.DbDataReader = nothing

        Try
            consulta = ModuloDataBase.selecionarSQL("select venda.ccfop, venda.nvalor, venda.nvalor_corrigido, venda.ccnpj_cliente from venda where ncodigo = " + codigoVenda)
            consulta.Read
            cpfCnpjCliente = ModuloValidacoes.extrairNumeros(consulta("ccnpj_cliente").ToString)
            cFop = consulta("ccfop").ToString
            valorFinalVenda = ModuloUteisNFe.formatarNumero(consulta("nvalor_corrigido").ToString)
            Dim valorVendaItem as Double = CDbl(consulta("nvalor_corrigido"))
            consulta.Close
            ' The CFOP is checked only after the reader is closed, so a failure here leaves no
            ' reader open.
            If String.IsNullOrEmpty(cFop) OrElse cFop.Length <> 4 Then
                Throw New Exception("O código CFOP da venda não é um código válido.")
            End If

            ' The aggregate is read by the column name "sum" in the next lines.
            consulta = ModuloDataBase.selecionarSQL("select sum(item_da_venda.ntotal) from item_da_venda, venda where item_da_venda.nvenda = venda.ncodigo and venda.ncodigo = " + codigoVenda)
            consulta.Read
            Dim valorItens As Double = CDbl(consulta("sum"))
            consulta.Close

            valorDescontoVenda = ""
            valorAcrescimoVenda = ""
            ' The item sum is compared with the corrected sale value. Items of 120 on a sale of
            ' 100 give a discount of 20. Items of 100 on a sale of 110 give a surcharge of 10.
            If valorItens > valorVendaItem Then
                valorDescontoVenda = ModuloUteisNFe.formatarNumero((valorItens - valorVendaItem).ToString)
            ElseIf valorItens < valorVendaItem Then
                valorAcrescimoVenda = ModuloUteisNFe.formatarNumero((valorVendaItem - valorItens).ToString)
            End If

            ' Counts the receivables whose due date differs from the sale date. Zero means every
            ' receivable falls due on the sale date.
            consulta = ModuloDataBase.selecionarSQL("select count(*) from venda, conta_receber where venda.ncodigo = " + codigoVenda + " and venda.ncodigo = conta_receber.nvenda and venda.ddata <> conta_receber.dvencimento")
            consulta.Read
            Dim quantidadeContasAReceberAPrazo As Integer = CInt(consulta("count"))
            consulta.Close
            ' Only then is the means read from the form of payment used. Any receivable with a
            ' later date gives the fixed "05".
            If quantidadeContasAReceberAPrazo = 0 Then
                carregarMeioPagamentoVenda()
            Else
                meioPagamento = "05"
            End If

        Catch ex As Exception
            ' gerarXMLSat shows the error once and hands it on.
            If consulta IsNot Nothing Then consulta.Close
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Always reads establishment code 1 and keeps only the digits of its CNPJ and IE.
    ''' </summary>
    Private Sub carregarVariaveisEmitente()
        Dim consulta as Common.DbDataReader = nothing

        Try
            consulta = ModuloDataBase.selecionarSQL("select estabelecimento.ccnpj, estabelecimento.cie from estabelecimento where estabelecimento.ncodigo = 1")
            consulta.Read
            cnpjEmitente = ModuloValidacoes.extrairNumeros(consulta("ccnpj").ToString)
            inscricaoEstadualEmitente = ModuloValidacoes.extrairNumeros(consulta("cie").ToString)
            consulta.Close

            ' An empty IE stops the sale. A shorter one is padded by completarComZerosDireita
            ' until it is 12 long, and a longer one is kept as it is.
            If String.IsNullOrEmpty(inscricaoEstadualEmitente) Then
                Throw New Exception("A inscrição estadual do estabelecimento não é válida.")
            ElseIf inscricaoEstadualEmitente.Length < 12 Then
                inscricaoEstadualEmitente = ModuloUteisNFe.completarComZerosDireita(inscricaoEstadualEmitente, 12)
            End If

        Catch ex As Exception
            ' gerarXMLSat shows the error once and hands it on.
            If consulta IsNot Nothing Then consulta.Close
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one shows its error and does not throw it again, so the sale
    ''' still goes out, only without a name.
    ''' </summary>
    Private Sub carregarVariaveisDestinatario()
        Dim consulta as Common.DbDataReader = nothing
        ' Cleared before the query, so a failed lookup leaves no name from an earlier sale in
        ' xNome.
        razaoSocialDestinatario = ""

        Try
            consulta = ModuloDataBase.selecionarSQL("select cliente.ncodigo, cliente.nfisica_juridica, cliente.crazao, cliente.cfantasia from venda, cliente where venda.ncodigo = " + codigoVenda + " and venda.ncliente = cliente.ncodigo")
            consulta.Read
            Dim codigoDestinatario As Integer = CInt(consulta("ncodigo"))
            ' A value of 0 takes the trade name and any other value takes the corporate name.
            ' Either one is trimmed, stripped of accents and cut to 60 characters.
            If CInt(consulta("nfisica_juridica")) = 0 Then
                destinatarioPessoaFisica = True
            Else
                destinatarioPessoaFisica = False
            End If
            If destinatarioPessoaFisica Then
                razaoSocialDestinatario = ModuloUteisNFe.cortarTexto(ModuloImpressos.retiraacentos(Trim(consulta("cfantasia").ToString)), 60)
            Else
                razaoSocialDestinatario = ModuloUteisNFe.cortarTexto(ModuloImpressos.retiraacentos(Trim(consulta("crazao").ToString)), 60)
            End If
            consulta.Close
        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If consulta IsNot Nothing Then consulta.Close
        End Try
    End Sub


    ''' <summary>
    ''' Loads one item row, selected by codigoItemVenda, joined to its part, product, brand,
    ''' subgroup and group, into the fields criarTagProd and criarTagImposto read.
    ''' </summary>
    Private Sub carregarVariaveisItem()
        Dim consulta as common.DbDataReader = nothing

        Try
            consulta = ModuloDataBase.selecionarSQL("select item_da_venda.npeca, item_da_venda.nqtde, item_da_venda.nunitario, item_da_venda.ntotal, item_da_venda.nbase_comissao, peca.npreco_venda_vista, peca.cidentificacao, peca.ncodigo, peca.ccor, peca.ctamanho, produto.norigem_mercadoria, produto.ncsosn, produto.cncm, produto.cusar_ean_peca, produto.cmodelo, subgrupo.cdescricao as descsub, marca.cnome as nomemarca from item_da_venda, peca, produto, marca, subgrupo, grupo where item_da_venda.ncodigo = " + codigoItemVenda + " and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and subgrupo.ngrupo = grupo.ncodigo")
            consulta.Read
            codigoProdutoPeca = ModuloUteisNFe.cortarTexto(consulta("npeca").ToString, 60)
            ' The description joins subgroup, brand, model, colour and size with single spaces,
            ' then is stripped of accents and cut to 120 characters.
            descricaoPeca = ModuloUteisNFe.cortarTexto(ModuloImpressos.retiraacentos(consulta("descsub").ToString + " " + consulta("nomemarca").ToString + " " + consulta("cmodelo").ToString + " " + consulta("ccor").ToString + " " + consulta("ctamanho").ToString), 120)
            ncmPeca = consulta("cncm").ToString
            origemMercadoria = consulta("norigem_mercadoria").ToString
            csosnMercadoria = consulta("ncsosn").ToString
            ' Two zeros are appended to the formatted quantity, and one zero to the formatted cash
            ' price.
            quantidadeComercialItemVenda = ModuloUteisNFe.formatarNumero(consulta("nqtde").ToString) + "00"
            valorUnitarioItemVenda = ModuloUteisNFe.formatarNumero(consulta("npreco_venda_vista").ToString) + "0"
            valorFinalItemVenda = CDbl(consulta("nbase_comissao")).ToString
            descontosItemVenda = ""
            acrescimosItemVenda = ""
            ' The gap between the cash price and the price sold, times the quantity, becomes vDesc
            ' or vOutro. A cash price of 50 sold at 45 with quantity 2 gives a vDesc of 10.
            If CDbl(consulta("npreco_venda_vista")) > CDbl(consulta("nunitario")) Then
                descontosItemVenda = ModuloUteisNFe.formatarNumero(CStr(((CDbl(consulta("npreco_venda_vista")) - CDbl(consulta("nunitario"))) * CDbl(consulta("nqtde").ToString))))
            ElseIf CDbl(consulta("npreco_venda_vista")) < CDbl(consulta("nunitario")) Then
                acrescimosItemVenda = ModuloUteisNFe.formatarNumero(CStr(((CDbl(consulta("nunitario")) - CDbl(consulta("npreco_venda_vista"))) * CDbl(consulta("nqtde").ToString))))
            End If
            codigoEanPeca = ""
            usarCodigoEanPeca = consulta("cusar_ean_peca").ToString
            If usarCodigoEanPeca = "Sim" Then
                codigoEanPeca = consulta("cidentificacao").ToString
            End If
            consulta.Close

            ' The EAN is checked only when the product asks for it. A length of 8, 12, 13 or 14 is
            ' accepted, and any other length stops the sale.
            If Not String.IsNullOrEmpty(codigoEanPeca) Then
                Select Case codigoEanPeca.Length
                    Case 8, 12, 13, 14
                    Case Else
                        Throw New Exception("O código EAN da peça (" + descricaoPeca + ") não é um código válido de 8, 12, 13 ou 14 dígitos.")
                End Select
            End If

            ' The NCM must be exactly 8 characters, since it is also the lookup key into the IBPT
            ' table.
            If String.IsNullOrEmpty(ncmPeca) Then
                Throw New Exception("O código NCM da peça (" + descricaoPeca + ") não foi informado.")
            ElseIf ncmPeca.Length <> 8 Then
                Throw New Exception("O código NCM da peça (" + descricaoPeca + ") não é um código válido de 8 dígitos.")
            End If
            ' A CSOSN of "1" is reported as not informed and stops the sale.
            If csosnMercadoria = "1" Then
                Throw New Exception("A CSOSN da peça (" + descricaoPeca + ")  não foi informada.")
            End If

        Catch ex As Exception
            ' gerarXMLSat shows the error once and hands it on.
            If consulta IsNot Nothing Then consulta.Close
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Follows the payments of the sale's receivables to their form of payment. Only the first row
    ''' read is used, even when several payments exist.
    ''' </summary>
    Private Sub carregarMeioPagamentoVenda()
        Dim consulta as Common.DbDataReader = nothing

        Try
            consulta = ModuloDataBase.selecionarSQL("select forma_pagto.cmeio_pagto_sat from forma_pagto, baixa_conta_receber, conta_receber, venda where forma_pagto.ncodigo = baixa_conta_receber.nforma_pagto and baixa_conta_receber.nconta_receber = conta_receber.ncodigo and conta_receber.nvenda = venda.ncodigo and venda.ncodigo = " + codigoVenda)
            consulta.Read
            meioPagamento = consulta("cmeio_pagto_sat").ToString
            consulta.Close

        Catch ex As Exception
            ' gerarXMLSat shows the error once and hands it on.
            If consulta IsNot Nothing Then consulta.Close
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the national, state and municipal rates in slots 0, 1 and 2. When no row matches,
    ''' all three stay zero and the item's tax comes out as 0.
    ''' </summary>
    Public Function getAliquotaItem(ncm As String) As Double()
        Dim aliquota As Double() = new Double(2){}
        Dim consulta as Common.DbDataReader = nothing

        Try
            ' Single quotes in the NCM are doubled and a null NCM becomes "", so the value cannot
            ' end the SQL string early.
            consulta = ModuloDataBase.selecionarSQL("select naliqnac, naliqest, naliqmun from tabelancmibpt where cncm like '" + If(ncm, "").Replace("'", "''") + "';")
            If consulta.Read Then
                ' A row that is found but has any null rate counts as not found in the IBPT table
                ' and stops the item.
                If IsDBNull(consulta("naliqnac")) OrElse IsDBNull(consulta("naliqest")) OrElse IsDBNull(consulta("naliqmun")) Then
                    consulta.Close
                    Throw New Exception("O código NCM da peça (" + descricaoPeca + ") não foi localizado na tabela do IBPT.")
                End If
                aliquota(0) = CDbl(consulta("naliqnac"))
                aliquota(1) = CDbl(consulta("naliqest"))
                aliquota(2) = CDbl(consulta("naliqmun"))
            End If
            consulta.Close
            Return aliquota
        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If consulta IsNot Nothing Then consulta.Close
            throw ex
        End Try
    End Function

    ''' <summary>
    ''' Each rate is a percentage of the same base. The three products are added and then divided by
    ''' 100 once.
    ''' </summary>
    Public Function getCalculoImpostoItem(valorLiquido As Double, aliquotaNacional As Double, aliquotaEstadual As Double, aliquotaMunicipal As Double) As Double
        Return ((valorLiquido * (aliquotaNacional)) + (valorLiquido * (aliquotaEstadual)) + (valorLiquido * (aliquotaMunicipal))) / 100
    End Function

    ''' <summary>
    ''' Stores the device's reply to an accepted sale. The reprint and cancellation paths read it back.
    ''' </summary>
    Public Sub executarUpdateVendaSAT(venda As String, retornoSAT As String)
        ' The reply fills @p0 and the sale number fills @p1, in the order executarUpdateRetornoSAT
        ' hands them to criarComando.
        executarUpdateRetornoSAT("update venda set cretorno_venda_sat = @p0 where ncodigo = @p1", venda, retornoSAT)
    End Sub

    Public Sub executarUpdateCancelamentoSAT(venda As String, retornoCancelamento As String)
        executarUpdateRetornoSAT("update venda set cretorno_cancelamento_sat = @p0 where ncodigo = @p1", venda, retornoCancelamento)
    End Sub

    ''' <summary>
    ''' Shared by both update routines. CInt on the sale text throws for a value that is not
    ''' numeric, and the connection is closed on every path.
    ''' </summary>
    Private Sub executarUpdateRetornoSAT(sql As String, venda As String, retorno As String)
        Dim conexao As Common.DbConnection = Nothing

        Try
            conexao = ModuloDataBase.getConexao()
            ModuloDataBase.criarComando(conexao, sql, retorno, CInt(venda)).ExecuteNonQuery()
        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            Throw ex
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The CFeCanc request for a sale. The SAT fills emit and total from the sale being cancelled, so
    ''' the request sends them empty, and dest must carry the same CPF or CNPJ the sale was sent with.
    ''' </summary>
    Public Function gerarCancelamentoXmlSAT(venda As String, retornoVenda As String) As String
        Dim stringwriter As New System.IO.StringWriter
        Dim xml As New Xml.XmlTextWriter(stringwriter)
        Dim conexao As Common.DbConnection = Nothing

        Try
            ' Unlike gerarXMLSat, this path writes no file and loads only the client document, not
            ' the rest of the sale.
            ModuloInicial.carregarParametrosUsuario()

            ' The document is read as carregarVariaveisVenda reads it and written by criarTagDest, so
            ' the same CPF or CNPJ (or none) as in the sale goes out. The name is not part of the request.
            conexao = ModuloDataBase.getConexao()
            ' A null column becomes "" through Convert.ToString, so a sale saved without a
            ' document sends an empty dest.
            cpfCnpjCliente = ModuloValidacoes.extrairNumeros(Convert.ToString(ModuloDataBase.criarComando(conexao, "select venda.ccnpj_cliente from venda where venda.ncodigo = @p0", CInt(venda)).ExecuteScalar()))
            razaoSocialDestinatario = ""

            xml.WriteStartElement("CFeCanc")

            xml.WriteStartElement("infCFe")

            ' Field 8 of the sale reply is the key with its "CFe" prefix, which chCanc takes as it is.
            xml.WriteAttributeString("chCanc", ModuloUteisSAT.getCampo(retornoVenda, 8))

            criarTagIde(xml)

            xml.WriteStartElement("emit")
            xml.WriteEndElement()

            criarTagDest(xml)

            xml.WriteStartElement("total")
            xml.WriteEndElement()

            ' infAdic is written empty, after total and before infCFe closes.
            xml.WriteStartElement("infAdic")
            xml.WriteEndElement()

            xml.WriteEndElement()

            xml.WriteEndElement()

            xml.Flush()

            ' The same hand-written declaration as in the sale request, for the same reason.
            Dim strXML As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>" + stringwriter.ToString()

            stringwriter.Close()
            xml.Close()

            Return strXML
        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            Throw ex
        Finally
            ' The connection opened for the document lookup is closed here, whether the request
            ' was built or failed.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Function
End Module
