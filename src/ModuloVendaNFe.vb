' Builds a pipe-delimited text layout of Brazilian electronic invoices (NF-e), one invoice per
' sale ID, from sales, client, product and receivable records. gerarNFeVenda loads configuration
' and emitter data once and writes a header with the invoice count. For each sale it loads the
' invoice and recipient data into module-level fields, then appends one line per group from A to
' Z; the item groups repeat for every sale item and Y07 repeats for every qualifying receivable.
' The criarGrupo functions take no arguments and only read the shared fields, so each one must run
' after the carregarVariaveis routine that fills those fields. The loaders query through
' ModuloDataBase.selecionarSQL, trim text, strip accents, keep only digits, and throw an exception
' with a Portuguese message when required data is missing.
Imports System.Text
Imports System.Data.Common

Public Module ModuloVendaNFe

#Region "Variaveis Emitente"
    ''' <summary>
    ''' Emitter fields are filled once per gerarNFeVenda call by carregarVariaveisEmitente and
    ''' shared by every invoice in the batch; the CNPJ, state code and date parts are also used to
    ''' build the access key.
    ''' </summary>
    Dim cnpjEmitente As String
    Dim inscricaoEstadualEmitente As String
    Dim razaoSocialEmitente As String
    Dim fantasiaEmitente As String
    Dim codigoEstadoIbgeEmitente As String
    Dim codigoCidadeIbgeEmitente As String
    Dim enderecoEmitente As String
    Dim numeroEmitente As String
    Dim bairroEmitente As String
    Dim nomeCidadeEmitente As String
    Dim nomeEstadoEmitente As String
    Dim cepEmitente As String
    Dim foneEmitente As String
    Dim codigoPaisEmitente As String
    Dim nomePaisEmitente As String
    Dim cnaeEmitente As String
    Dim inscricaoMunicipalEmitente As String
#End Region


#Region "Variaveis Nota"
    ''' <summary>
    ''' Per-invoice fields, overwritten for each sale ID by carregarVariaveisNota; codigoVenda is
    ''' concatenated straight into the SQL of several loaders, so it must hold a plain numeric ID.
    ''' </summary>
    Dim codigoVenda As String
    ''' <summary>
    ''' Access key without its check digit, produced by gerarChaveAcessoNFE; the module-11 digit is
    ''' kept separately and both are written in groups A and B.
    ''' </summary>
    Dim chaveAcesso As String
    Dim digitoVerificadorChaveAcesso As String
    Dim dataEmissaoNota As String
    Dim numeroNota As String
    ''' <summary>
    ''' "0" when the sale has no receivable due on a date other than the sale date, otherwise "1";
    ''' set in carregarVariaveisNota.
    ''' </summary>
    Dim formaPagamento As String
    Dim cfopNota As String
    Dim valorProdutosNota As String
    Dim valorFinalNota As String
    ''' <summary>
    ''' Only one of the additions and discounts fields carries the difference between the sale's
    ''' original and corrected values; the other is set to the literal "0".
    ''' </summary>
    Dim valorAcrescimosNota As String
    Dim valorDescontosNota As String
    Dim observacoesNota As String
    Dim horaEmissaoNota As String
    ''' <summary>
    ''' Ambient and series come from ModuloInicial.config in carregarVariaveisConfiguracao; the
    ''' series must be exactly three characters long.
    ''' </summary>
    Dim tipoAmbiente As String
    Dim serieNota As String
    Dim informacoesAdicionais As String
#End Region


#Region "Variaveis Destinatario"
    ''' <summary>
    ''' Set by gerarNFeVenda before group B is built: "1" when emitter and recipient have the same
    ''' UF abbreviation, "2" otherwise.
    ''' </summary>
    Dim indicadorLocalDestino As String
    Dim fusoHorarioGMT As String
    Dim razaoSocialDestinatario As String
    Dim inscricaoEstadualDestinatario As String
    Dim indicadorInscricaoEstadual As String
    Dim emailDestinatario As String
    ''' <summary>
    ''' True when the client's nfisica_juridica column is 0. This decides which name column is used,
    ''' how the IE indicator is set and whether group E02 or E03 is emitted.
    ''' </summary>
    Dim destinatarioPessoaFisica As Boolean
    ''' <summary>
    ''' Holds the recipient's digits, which may be a CPF or a CNPJ; both E02 and E03 write this same
    ''' field.
    ''' </summary>
    Dim cnpjDestinatario As String
    Dim enderecoDestinatario As String
    Dim numeroEnderecoDestinatario As String
    Dim bairroDestinatario As String
    Dim codigoCidadeIbgeDestinatario As String
    Dim nomeCidadeDestinatario As String
    Dim nomeEstadoDestinatario As String
    Dim cepDestinatario As String
    Dim foneDestinatario As String
#End Region


#Region "Variaveis ItemVenda"
    Dim codigoItemVenda As String
    ''' <summary>
    ''' One-based item number within the current invoice; reset to 0 before each sale's item loop
    ''' and written in group H.
    ''' </summary>
    Dim sequenciaAtualItemVenda As Integer
    Dim codigoPeca As String
    Dim codigoEanPeca As String
    Dim descricaoPeca As String
    Dim ncmPeca As String
    ''' <summary>
    ''' Item values are text already formatted by ModuloUteisNFe.formatarNumero, except while
    ''' criarGrupoZ runs, when valorTotalItemNota is reloaded as plain Double text.
    ''' </summary>
    Dim quantidadeComercialItemNota As String
    Dim valorUnitarioItemNota As String
    Dim valorTotalItemNota As String
    Dim origemMercadoria As String
    Dim csosnMercadoria As String
    Dim acrescimosItemNota As String
    Dim descontosItemNota As String
#End Region


#Region "Variaveis Contas Receber"
    ''' <summary>
    ''' Receivable fields, refilled by carregarVariaveisDuplicatas for each row that group Y07
    ''' writes.
    ''' </summary>
    Dim codigoContaReceber As String
    Dim numeroDuplicata As String
    Dim vencimentoDuplicata As String
    Dim valorDuplicata As String
#End Region


    ''' <summary>
    ''' Returns the whole batch as one StringBuilder, one line per group. Loading must follow a
    ''' fixed order: configuration and emitter first, then invoice and recipient per sale, then item
    ''' data per item. Any loader exception is rethrown after the open reader is closed, so a bad
    ''' record aborts the entire batch and no partial text is returned.
    ''' </summary>
    Public Function gerarNFeVenda(listaIDs As IList) As StringBuilder

        Dim sometagem As StringBuilder = New StringBuilder()

        ' One reader variable serves both the item query and the receivable query, so the catch
        ' block can close whichever of the two is open.
        Dim result As DbDataReader = Nothing

        Try

            ' CARREGAR VARIAVEIS
            carregarVariaveisConfiguracao()
            ' The emitter must be loaded before any invoice, because carregarVariaveisNota builds
            ' the access key from the emitter's state code and CNPJ.
            carregarVariaveisEmitente()


            ' NOTA FISCAL
            sometagem.AppendLine(criarGrupoNotaFiscal(listaIDs))


            ' Each list element is assigned to the String field codigoVenda through implicit
            ' conversion; an empty list still yields the header line "NOTA FISCAL|0|".
            For Each cod In listaIDs


                ' A =================================================================================================================================================
                codigoVenda = cod


                ' CARREGAR VARIAVEIS
                carregarVariaveisNota()
                ' The recipient must be loaded before the comparison below, because
                ' nomeEstadoDestinatario is only set there; both UF values are trimmed and
                ' accent-stripped, so "SP" against "SP" gives "1".
                carregarVariaveisDestinatario()

                If nomeEstadoEmitente = nomeEstadoDestinatario Then
                    indicadorLocalDestino = "1"
                Else
                    indicadorLocalDestino = "2"
                End If

                sometagem.AppendLine(criarGrupoA())


                ' B =================================================================================================================================================

                sometagem.AppendLine(criarGrupoB())


                ' C =================================================================================================================================================

                sometagem.AppendLine(criarGrupoC())
                sometagem.AppendLine(criarGrupoC02())
                sometagem.AppendLine(criarGrupoC05())


                ' E =================================================================================================================================================

                sometagem.AppendLine(criarGrupoE())
                ' IIf evaluates both criarGrupoE02 and criarGrupoE03 and keeps one result: the
                ' legal-entity case (False) gets the E02 line and a natural person gets E03. The
                ' calls only build strings, so computing both has no side effect.
                sometagem.AppendLine(IIf(destinatarioPessoaFisica = False, criarGrupoE02(), criarGrupoE03()).ToString)
                sometagem.AppendLine(criarGrupoE05())


                ' H / I / M / N / N10d / Q / S =============================================================================================================================
                sequenciaAtualItemVenda = 0

                ' Items are read in ncodigo order; the same query and order are repeated in
                ' criarGrupoZ.
                result = ModuloDataBase.selecionarSQL("select item_da_venda.ncodigo from item_da_venda where item_da_venda.nvenda = " + codigoVenda + " order by item_da_venda.ncodigo")

                While result.Read

                    codigoItemVenda = result.Item("ncodigo").ToString
                    sequenciaAtualItemVenda = sequenciaAtualItemVenda + 1

                    ' Item data must be reloaded before the H to S groups, because each of those
                    ' groups reads the fields this call overwrites.
                    carregarVariaveisItemNota()

                    sometagem.AppendLine(criarGrupoH())
                    sometagem.AppendLine(criarGrupoI())
                    sometagem.AppendLine(criarGrupoM())
                    sometagem.AppendLine(criarGrupoN())
                    sometagem.AppendLine(criarGrupoN10d())
                    sometagem.AppendLine(criarGrupoQ())
                    sometagem.AppendLine(criarGrupoQ05())
                    sometagem.AppendLine(criarGrupoQ07())
                    sometagem.AppendLine(criarGrupoS())
                    sometagem.AppendLine(criarGrupoS05())
                    sometagem.AppendLine(criarGrupoS07())

                End While

                ' The reader is closed before the variable is reused for the receivable query.
                result.Close()


                ' W / X / Y =================================================================================================================================================

                sometagem.AppendLine(criarGrupoW())
                sometagem.AppendLine(criarGrupoW02())
                sometagem.AppendLine(criarGrupoX())
                sometagem.AppendLine(criarGrupoY())

                ' Only receivables due strictly after the sale date become Y07 lines, in due-date
                ' order, so a receivable due on the sale day itself is left out.
                result = ModuloDataBase.selecionarSQL("select conta_receber.ncodigo from conta_receber, venda where venda.ncodigo = " + codigoVenda + " and venda.ncodigo = conta_receber.nvenda and conta_receber.dvencimento > venda.ddata order by conta_receber.dvencimento")

                While result.Read

                    codigoContaReceber = result.Item("ncodigo").ToString
                    ' Loads parcel number, due date and value into the receivable fields read by
                    ' criarGrupoY07.
                    carregarVariaveisDuplicatas()

                    sometagem.AppendLine(criarGrupoY07())

                End While

                result.Close()


                ' Z =================================================================================================================================================

                sometagem.AppendLine(criarGrupoZ())

            Next


            ' The builder itself is returned, not a string, so the caller receives every appended
            ' line including the trailing newline after group Z.
            Return sometagem

        Catch ex As Exception

            If result IsNot Nothing Then
                result.Close()
            End If

            Throw ex

        End Try

    End Function


    ''' <summary>
    ''' Batch header, for example "NOTA FISCAL|3|" when three sale IDs are passed.
    ''' </summary>
    Private Function criarGrupoNotaFiscal(listaIDs As IList) As String

        '<NOTA FISCAL>
        '<QUANTIDADE DE NOTAS FISCAIS>

        Dim texto As StringBuilder = New StringBuilder()

        texto.Append("NOTA FISCAL")
        texto.Append("|")

        texto.Append(listaIDs.Count.ToString)
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Concatenates the key parts in order: UF code, year and month as yyMM, emitter CNPJ, model
    ''' 55, configured series, the invoice number padded to 9, emission type 1, and the invoice
    ''' number padded again to 8 as the numeric code. With a 2-digit UF, a 14-digit CNPJ, a
    ''' 3-character series and the two paddings at full width, the result is 2+4+14+2+3+9+1+8 = 43
    ''' characters, and carregarVariaveisNota appends the module-11 digit to it.
    ''' </summary>
    Private Function gerarChaveAcessoNFE() As String

        ' This local StringBuilder shadows the module field of the same name; the field is only
        ' assigned by the caller from the returned string.
        Dim chaveAcesso As StringBuilder = New StringBuilder()

        chaveAcesso.Append(codigoEstadoIbgeEmitente)
        chaveAcesso.Append(ModuloValidacoes.formatarData(dataEmissaoNota, "yyMM"))
        chaveAcesso.Append(cnpjEmitente)
        chaveAcesso.Append("55")
        ' The raw configured series is used, leading zeros included, whereas group B writes it as
        ' an integer.
        chaveAcesso.Append(ModuloInicial.config.serieNFe)
        chaveAcesso.Append(ModuloUteisNFe.completarComZeros(numeroNota, 9))
        ' "1" matches the emission type written as normal in group B.
        chaveAcesso.Append("1")

        ' This 8-digit value is the same one group B writes as cNF, so the two must be kept in
        ' step or the key will not match the invoice data.
        chaveAcesso.Append(ModuloUteisNFe.completarComZeros(numeroNota, 8))

        Return chaveAcesso.ToString

    End Function


    ''' <summary>
    ''' Writes the version and the ID "NFe" followed by the key and its check digit, for example
    ''' "A|3.10|NFe&lt;43-character key&gt;&lt;digit&gt;||" with an empty signature field at the
    ''' end.
    ''' </summary>
    Private Function criarGrupoA() As String

        '<Id>
        Dim texto As StringBuilder = New StringBuilder

        texto.Append("A")               'A.T
        texto.Append("|")

        texto.Append("3.10")            'A.V Versão da Nota Eletrônica
        texto.Append("|")

        texto.Append("NFe" + chaveAcesso + digitoVerificadorChaveAcesso)         'A.V- ID-tag: "NFe" + chave de acesso + dígito verificador
        texto.Append("|")

        texto.Append("")                'A.W- pk_nItem Signature da NFE 
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Identification group. The invoice number, check digit, payment form and local-destination
    ''' indicator come from fields set for the current sale, so group B must be built after
    ''' carregarVariaveisNota and after gerarNFeVenda sets indicadorLocalDestino.
    ''' </summary>
    Private Function criarGrupoB() As String

        '<ide> | Informações de Identificação da NF-e |
        Dim texto As StringBuilder = New StringBuilder

        texto.Append("B")                                   'B.T
        texto.Append("|")

        texto.Append(codigoEstadoIbgeEmitente)              'B.V- cUF Código da UF do emitente do Documento Fiscal.
        texto.Append("|")

        ' Must produce the same 8-digit value that gerarChaveAcessoNFE puts at the end of the key.
        texto.Append(ModuloUteisNFe.completarComZeros(numeroNota, 8))         'B.V- cNF Código numérico que compõe a Chave de Acesso.
        texto.Append("|")

        texto.Append("venda")                                'B.V- Descrição da Natureza de Operação.
        texto.Append("|")

        texto.Append(formaPagamento)                        '0 - Pagamento a vista; 1 - Pagamento a prazo; 2 - Outros.
        texto.Append("|")

        texto.Append("55")                                  'B.V Código do Modelo do Documento Fiscal.
        texto.Append("|")

        ' Int converts the configured series text to a number and CInt removes the fraction, so a
        ' series "001" is written as 1, while the key keeps "001".
        texto.Append(CInt(Int(ModuloInicial.config.serieNFe)))                                 'B.V Série do Documento Fiscal.
        texto.Append("|")

        texto.Append(numeroNota)                       'B.V Número do Documento Fiscal.
        texto.Append("|")

        ' The configured time-zone text is appended right after the seconds with no separator, so
        ' it must already hold the complete offset notation.
        texto.Append(ModuloValidacoes.formatarData(dataEmissaoNota, "yyyy-MM-dd") + "T" + horaEmissaoNota + fusoHorarioGMT)      'B.V Data e Hora de Emissão do Documento Fiscal. AAAA-MM-DDTHH:MM:SSTZD (UTC)
        texto.Append("|")

        ' The exit date repeats the emission date and time exactly.
        texto.Append(ModuloValidacoes.formatarData(dataEmissaoNota, "yyyy-MM-dd") + "T" + horaEmissaoNota + fusoHorarioGMT)      '<dSaiEnt> Data de Saída ou da Entrada da Mercadoria.
        texto.Append("|")

        texto.Append("1")                                   'Tipo de Operação: 0-entrada; 1-saída
        texto.Append("|")

        texto.Append(indicadorLocalDestino)                 '1=Operação interna; 2=Operação interestadual; 3=Operação com exterior.
        texto.Append("|")

        texto.Append(codigoCidadeIbgeEmitente)              'Código do Município de Ocorrência do Fato Gerador   
        texto.Append("|")

        texto.Append("1")                                   'Formato de impressão do DANFE: 1-Retrato; 2-Paisagem.
        texto.Append("|")

        texto.Append("1")                                    'Tipo de Emissão da NF-e: 1-Normal; 2-Contigência FS; 3-Contigência SCAN; 4-Contigência DPEC; 5-Contigência FS-DA
        texto.Append("|")

        ' Must equal the digit appended to the key in group A; both come from the same field.
        texto.Append(digitoVerificadorChaveAcesso)           'Dígito Verificador da Chave de Acesso da NF-e. A regra do cálculo do DV é definida no Projeto da NF-e
        texto.Append("|")

        ' Taken unchanged from ModuloInicial.config.tipoAmbiente.
        texto.Append(tipoAmbiente)                               '1 - Produção; | 2 - Homologação;
        texto.Append("|")

        texto.Append("1")                                   '1 - NF-e normal;| 2- NF-e complementar; | 3 - NF-e de ajuste; - é a finalidade da emissão da NFe;
        texto.Append("|")

        texto.Append("1")
        texto.Append("|")

        texto.Append("1")                                   '0=Não; 1=Consumidor final;
        texto.Append("|")

        ' Always written as 3 whatever the sale.
        texto.Append("3")                                   'Indicador de Presença do Comprador 0=Não se aplica (por exemplo, para a Nota Fiscal complementar ou de ajuste); 1=Operação presencial; 2=Não presencial, internet; 3=Não presencial, teleatendimento;
        texto.Append("|")

        texto.Append("3.10.37")                              'versão do processo de emissão
        texto.Append("|")

        texto.Append("")                                     'Data e Hora da entrada em contingência AAAA-MM-DDTHH:MM:SSTZD
        texto.Append("|")

        texto.Append("")                                     'Justificativa da entrada em contingência 
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Emitter name group. The names are cut to 60 characters with accents already removed by the
    ''' loader, and the tax regime is fixed at 1, which matches the CSOSN-based ICMS group N10d
    ''' emitted for every item.
    ''' </summary>
    Private Function criarGrupoC() As String

        'C01 <Emitente>

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("C")
        texto.Append("|")

        texto.Append(ModuloUteisNFe.cortarTexto(razaoSocialEmitente, 60))
        texto.Append("|")

        texto.Append(ModuloUteisNFe.cortarTexto(fantasiaEmitente, 60))
        texto.Append("|")

        texto.Append(inscricaoEstadualEmitente)
        texto.Append("|")

        ' Empty field kept between the state and municipal registrations so the later fields stay
        ' in their positions.
        texto.Append("")
        texto.Append("|")

        texto.Append(inscricaoMunicipalEmitente)                 'Inscrição Municipal do emitente
        texto.Append("|")

        texto.Append(cnaeEmitente)                               'C14 - cnae; 
        texto.Append("|")

        texto.Append("1")                                    'TIPO DO REGIME TRIBUTARIO  1-Simples Nacional;2-Simples Nacional; excesso sublimite de receita bruta;3-Regime Normal.
        texto.Append("|")

        Return texto.ToString()

    End Function


    Private Function criarGrupoC02() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("C02")
        texto.Append("|")

        ' carregarVariaveisEmitente has already rejected a CNPJ that fails validarCNPJ, so padding
        ' here only acts on a shorter digit string.
        texto.Append(ModuloUteisNFe.completarComZeros(cnpjEmitente, 14))                          'N° de inscrição do CNPJ
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Emitter address group. Every value was trimmed and accent-stripped at load time; the CEP was
    ''' cut to 8 digits and rejected unless exactly 8 remain, and the phone was cut to 14 digits.
    ''' </summary>
    Private Function criarGrupoC05() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("C05")
        texto.Append("|")

        texto.Append(enderecoEmitente)                       'XLgr= Logradouro
        texto.Append("|")

        texto.Append(numeroEmitente)                     'Nro. Se não houver numero diz;S/N
        texto.Append("|")

        texto.Append("")                                     'Compl. opcional
        texto.Append("|")

        texto.Append(bairroEmitente)                         'xBairro
        texto.Append("|")

        texto.Append(codigoCidadeIbgeEmitente)                            'cMun.
        texto.Append("|")

        texto.Append(nomeCidadeEmitente)                       'xMun
        texto.Append("|")

        texto.Append(nomeEstadoEmitente)                              'Sigla da UF do Emitente. 
        texto.Append("|")

        texto.Append(cepEmitente)
        texto.Append("|")

        ' Country code and name are constants set in carregarVariaveisEmitente.
        texto.Append(codigoPaisEmitente)                                     'Código do Pais. 		| 1058 - Brasil
        texto.Append("|")

        texto.Append(nomePaisEmitente)                                  'Nome do Pais. 		| Brasil
        texto.Append("|")

        texto.Append(foneEmitente)
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Recipient group. The name was cut to 60 characters and the e-mail to 60 characters at load
    ''' time; the e-mail is written without any format check.
    ''' </summary>
    Private Function criarGrupoE() As String

        '<dest> DESTINATARIO
        Dim texto As StringBuilder = New StringBuilder

        texto.Append("E")
        texto.Append("|")

        texto.Append(razaoSocialDestinatario)
        texto.Append("|")

        ' "1" with IE digits, "2" for a company whose IE text is exactly ISENTO, "9" for a natural
        ' person; see carregarVariaveisDestinatario.
        texto.Append(indicadorInscricaoEstadual) ' - Indicador da IE do destinatario 1- Contribuinte ICMS; 2-ISENTO; 9-NÃO CONTRIBUINTE.
        texto.Append("|")

        texto.Append(inscricaoEstadualDestinatario)
        texto.Append("|")

        ' Two empty fields sit between the IE and the e-mail and keep the field positions fixed.
        texto.Append("")
        texto.Append("|")

        texto.Append("")
        texto.Append("|")

        texto.Append(emailDestinatario)
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' The CNPJ line, emitted when destinatarioPessoaFisica is False.
    ''' </summary>
    Private Function criarGrupoE02() As String

        '<CNPJ do destinatário>
        Dim texto As StringBuilder = New StringBuilder

        texto.Append("E02")
        texto.Append("|")

        texto.Append(cnpjDestinatario)
        texto.Append("|")

        Return texto.ToString()


    End Function


    ''' <summary>
    ''' The CPF line, emitted for a natural person; it writes the same cnpjDestinatario field as
    ''' E02, and only the tag differs.
    ''' </summary>
    Private Function criarGrupoE03() As String

        '<CPF do destinatário>  
        Dim texto As StringBuilder = New StringBuilder

        texto.Append("E03")
        texto.Append("|")

        texto.Append(cnpjDestinatario)
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Recipient address group. The street is cut to 60 characters and the CEP to 8 digits at load
    ''' time, but only street, number, district and a 7-character city code are validated for the
    ''' recipient.
    ''' </summary>
    Private Function criarGrupoE05() As String

        '<enderDest> | Endereço do destinatário |
        Dim texto As StringBuilder = New StringBuilder

        texto.Append("E05")
        texto.Append("|")

        texto.Append(enderecoDestinatario)
        texto.Append("|")

        texto.Append(numeroEnderecoDestinatario)
        texto.Append("|")

        texto.Append("")                                    'opcional
        texto.Append("|")

        texto.Append(bairroDestinatario)
        texto.Append("|")

        texto.Append(codigoCidadeIbgeDestinatario)                                'Código do Municipio
        texto.Append("|")

        texto.Append(nomeCidadeDestinatario)                                      'Municipio
        texto.Append("|")

        texto.Append(nomeEstadoDestinatario)                                   'Sigla da UF
        texto.Append("|")

        texto.Append(cepDestinatario)
        texto.Append("|")

        ' Country code and name are taken from the emitter fields, so the recipient is always
        ' written with the emitter's country.
        texto.Append(codigoPaisEmitente)                                     'Código do Pais. 		| 1058 - Brasil 
        texto.Append("|")

        texto.Append(nomePaisEmitente)
        texto.Append("|")

        texto.Append(foneDestinatario)
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Item header written as "H|n||", where n is the 1-based sequence, for example "H|2||" for the
    ''' second item of a sale.
    ''' </summary>
    Private Function criarGrupoH() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("H")
        texto.Append("|")

        texto.Append(sequenciaAtualItemVenda)
        texto.Append("|")

        texto.Append("")
        texto.Append("|")


        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Product group, built from the fields set by carregarVariaveisItemNota for the current item.
    ''' </summary>
    Private Function criarGrupoI() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("I")                                           'SE TIVER IPI TEM QUE TER O GRUPO ANTES DO <ICMS>
        texto.Append("|")

        texto.Append(codigoPeca)
        texto.Append("|")

        ' Holds the part's identification only when the product's cusar_ean_peca column reads
        ' exactly "Sim"; otherwise it is empty, and the same value is repeated in the taxable EAN
        ' field below.
        texto.Append(codigoEanPeca)
        texto.Append("|")

        texto.Append(descricaoPeca)
        texto.Append("|")

        texto.Append(ncmPeca)
        texto.Append("|")

        texto.Append("")                                                                                    'Código EX TIPI
        texto.Append("|")

        ' The CFOP comes from the sale header, so every item of an invoice carries the same code.
        texto.Append(cfopNota)
        texto.Append("|")

        texto.Append("PC")                                                                                  'Sigla da Unidade de Medida de comercialização do produto | PC = Pc
        texto.Append("|")

        texto.Append(quantidadeComercialItemNota)
        texto.Append("|")

        texto.Append(valorUnitarioItemNota)
        texto.Append("|")

        texto.Append(valorTotalItemNota)
        texto.Append("|")

        texto.Append(codigoEanPeca)
        texto.Append("|")

        texto.Append("PC")                                                                                  'Sigla da Unidade de Medida de tributação do produto | PC = Pc 
        texto.Append("|")

        ' Taxable quantity and unit value repeat the commercial ones, consistent with the unit
        ' "PC" being used for both.
        texto.Append(quantidadeComercialItemNota)
        texto.Append("|")

        texto.Append(valorUnitarioItemNota)                                                                        'Valor unitário de tributação do produto
        texto.Append("|")

        texto.Append("")                                                                                    'Valor Total do Frete
        texto.Append("|")

        texto.Append("")                                                                                    'Valor Total do Seguro
        texto.Append("|")

        ' At most one of discount and additions is filled: the loader compares ntotal with
        ' nbase_comissao and leaves both empty when they are equal.
        texto.Append(descontosItemNota)                                                                          'Valor total do desconto neste item. 
        texto.Append("|")

        texto.Append(acrescimosItemNota)                                                            'Outras despesas acessórias neste item.
        texto.Append("|")

        texto.Append("1")                                                                                   'Entra no total da NFE. 1-Sim; 0-Não.
        texto.Append("|")

        texto.Append("")
        texto.Append("|")

        texto.Append("")                                                                                    'Número do Pedido de Compra e/ou Ordem de Produção
        texto.Append("|")

        texto.Append("")                                                                                    'Número do item incluído no Pedido de Compras e/ou Ordem de Produção
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Fixed line "M|0.00|" for every item.
    ''' </summary>
    Private Function criarGrupoM() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("M")
        texto.Append("|")

        texto.Append("0.00")
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Only the tag is written; the ICMS data for the item follows in group N10d.
    ''' </summary>
    Private Function criarGrupoN() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("N")
        texto.Append("|")

        'NÃO RECOLHEU, NÃO CONTA IMPOSTO NA NOTA

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Writes the item's origin and CSOSN exactly as read from the product row;
    ''' carregarVariaveisItemNota rejects an item whose CSOSN text is "1".
    ''' </summary>
    Private Function criarGrupoN10d() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("N10d")                                  'ICMS Simples Nacional: origem da mercadoria e CSOSN
        texto.Append("|")

        texto.Append(origemMercadoria)
        texto.Append("|")

        texto.Append(csosnMercadoria)
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' PIS parent tag; its fixed CST 99 and zero values follow in Q05 and Q07.
    ''' </summary>
    Private Function criarGrupoQ() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("Q")          '<PIS>
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Fixed CST 99 with a 0.00 rate for every item.
    ''' </summary>
    Private Function criarGrupoQ05() As String

        'PIS CST 99
        Dim texto As StringBuilder = New StringBuilder

        texto.Append("Q05")
        texto.Append("|")

        texto.Append("99")                                   'CST do PIS
        texto.Append("|")

        texto.Append("0.00")                                 'Percentual do PIS
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Both value fields are fixed at 0.00, so no PIS is ever computed.
    ''' </summary>
    Private Function criarGrupoQ07() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("Q07")
        texto.Append("|")

        texto.Append("0.00")                                 'Valor do PIS = Base de cálculo (Q06) * alíquota (Q07)
        texto.Append("|")

        texto.Append("0.00")
        texto.Append("|")

        Return texto.ToString()


    End Function


    ''' <summary>
    ''' COFINS parent tag, followed by the fixed S05 and S07 lines.
    ''' </summary>
    Private Function criarGrupoS() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("S")          '<COFINS>
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Fixed CST 99 with a 0.00 rate, mirroring the PIS group.
    ''' </summary>
    Private Function criarGrupoS05() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("S05")
        texto.Append("|")

        texto.Append("99")							     'CST da COFINS
        texto.Append("|")

        texto.Append("0.00")                              'Percentual da COFINS.
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Both value fields are fixed at 0.00, like Q07.
    ''' </summary>
    Private Function criarGrupoS07() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("S07")
        texto.Append("|")

        texto.Append("0.00")                                                'Valor da COFINS = Valor da base de cálculo  (S06)*alíquota (S07).
        texto.Append("|")

        texto.Append("0.00")
        texto.Append("|")

        Return texto.ToString()


    End Function


    ''' <summary>
    ''' Opens the totals block; W02 follows with the totals.
    ''' </summary>
    Private Function criarGrupoW() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("W")                                         '<total> - COMEÇA OS TOTAIS
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Only four totals come from the sale: products, discount, additions and final value; every
    ''' other total is the constant "0.00".
    ''' </summary>
    Private Function criarGrupoW02() As String                'Valor TOTAL DA NOTA FISCAL

        'NÃO TEVE RECOLHIMENTOS DE IMPOSTO

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("W02")                                       '<ICMSTot>
        texto.Append("|")

        texto.Append("0.00")                                	  'Valor Total da Base de Cálculo do ICMS.
        texto.Append("|")

        texto.Append("0.00")                                      'Valor Total do ICMS. 
        texto.Append("|")

        texto.Append("0.00")                                      'Valor Total do ICMS desonerado
        texto.Append("|")

        texto.Append("0.00")                                      'Valor Total do IPI. 
        texto.Append("|")

        texto.Append("0.00")                                  	  'Valor total do FCP (Fundo de Combate à Pobreza). 
        texto.Append("|")

        texto.Append(valorProdutosNota)                          'Valor Total dos Produtos
        texto.Append("|")

        texto.Append("0.00")                                      'Valor Total do Frete 
        texto.Append("|")

        texto.Append("0.00")                                      'Valor Total do Seguro 
        texto.Append("|")

        ' Traced through carregarVariaveisNota: nvalor 100 and nvalor_corrigido 90 give a discount
        ' of 10 and additions "0", so 100 minus 10 plus 0 agrees with the final value of 90.
        texto.Append(valorDescontosNota)                         'Valor Total do Desconto. 
        texto.Append("|")

        texto.Append("0.00")
        texto.Append("|")

        texto.Append("0.00")
        texto.Append("|")

        texto.Append("0.00")
        texto.Append("|")

        texto.Append("0.00")
        texto.Append("|")

        texto.Append(valorAcrescimosNota)                        'Outras despesas acessórias
        texto.Append("|")

        ' The final value is the sale's nvalor_corrigido, not a sum of the item lines.
        texto.Append(valorFinalNota)                             'Valor Total da Nota Fiscal
        texto.Append("|")


        texto.Append("0.00")
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' The freight mode is always written as 9.
    ''' </summary>
    Private Function criarGrupoX() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("X")
        texto.Append("|")

        texto.Append("9")              'Modalidade do Frete 0 - por conta do Remetente; 1 - por conta do Destinatário; 2 - por conta de Terceiros; 9 - Sem Ocorrência de Transporte.
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Opens the billing block; one Y07 line per receivable follows from gerarNFeVenda.
    ''' </summary>
    Private Function criarGrupoY() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("Y")                                         '<cobr> Cobrança
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' The due date is already formatted as yyyy-MM-dd and the value comes from formatarNumero at
    ''' load time.
    ''' </summary>
    Private Function criarGrupoY07() As String

        Dim texto As StringBuilder = New StringBuilder

        texto.Append("Y07")                                       '<dup> Duplicata
        texto.Append("|")

        texto.Append(numeroDuplicata)                                                         'Número da Parcela.
        texto.Append("|")

        texto.Append(vencimentoDuplicata)
        texto.Append("|")

        texto.Append(valorDuplicata)                                                          'Valor da Duplicata.
        texto.Append("|")

        Return texto.ToString()

    End Function


    ''' <summary>
    ''' Builds the additional-information line with an estimated tax total. Each item of the current
    ''' sale is reloaded, its net value nbase_comissao is multiplied by the IBPT national rate for
    ''' its NCM, and the results are summed. For example, an item worth 100 at 10 and an item worth
    ''' 50 at 20 give 10 + 10 = 20 over a base of 150, which is about 0.1333, shown by FormatPercent
    ''' as roughly 13.33%.
    ''' </summary>
    Private Function criarGrupoZ() As String

        Dim resultItem As DbDataReader = Nothing
        Dim impostoPercentual As Double
        Dim totalImposto As Double
        Dim totalPeca As Double

        Try

            ' Same item query and order as gerarNFeVenda, running on a separate reader because the
            ' outer one has already been closed.
            resultItem = ModuloDataBase.selecionarSQL("select item_da_venda.ncodigo from item_da_venda where item_da_venda.nvenda = " + codigoVenda + " order by item_da_venda.ncodigo")

            While resultItem.Read

                codigoItemVenda = resultItem.Item("ncodigo").ToString
                ' This call overwrites the item fields with net values, which is why criarGrupoZ
                ' must run after all of the item groups.
                carregarVariaveisImpostoItemNota()

                ' Throws when the NCM is missing from the IBPT table or its rate is zero, which
                ' aborts the whole batch.
                Dim aliquotaNcm As Double = getAliquotaItemNota(ncmPeca)

                ' valorTotalItemNota here is the Double text written by
                ' carregarVariaveisImpostoItemNota, and it is parsed back with CDbl.
                Dim calculoImposto As Double = getCalculoImpostoItemNota(CDbl(valorTotalItemNota), aliquotaNcm)
                totalImposto = totalImposto + calculoImposto
                totalPeca = totalPeca + CDbl(valorTotalItemNota)

            End While

            resultItem.Close()

            ' A sale with no items leaves both totals at 0, and Double division 0/0 yields NaN
            ' instead of raising, so NaN is what gets formatted.
            impostoPercentual = totalImposto / totalPeca

            Dim sometagem As StringBuilder = New StringBuilder
            sometagem.Append("Z")
            sometagem.Append("|")

            ' Configured text with accents already removed, limited to 2000 characters by
            ' carregarVariaveisConfiguracao.
            sometagem.Append(informacoesAdicionais)
            sometagem.Append("|")

            ' The sale's observations and the tax sentence share a single field; the currency
            ' symbol and the decimal separator follow the current culture of FormatCurrency and
            ' FormatPercent.
            sometagem.Append(observacoesNota)                                      'OBSERVAÇÕES
            sometagem.Append(" Val Aprox dos Tributos")
            sometagem.Append(" " + FormatCurrency(totalImposto, 2))                'TOTAL EM REAIS
            sometagem.Append(" (" + FormatPercent(impostoPercentual) + ")")        'EM PORCENTO
            sometagem.Append(" Fonte: IBPT")
            sometagem.Append("|")


            Return sometagem.ToString()


        Catch ex As Exception

            If resultItem IsNot Nothing Then
                resultItem.Close()
            End If

            Throw ex

        End Try

    End Function


#Region "Servicos"

    ''' <summary>
    ''' Runs the same joined query as carregarVariaveisItemNota but keeps only the code,
    ''' description, NCM and the net value nbase_comissao, written as plain Double text so that
    ''' criarGrupoZ can read it back with CDbl. Read is called once and its result is not checked,
    ''' so the routine relies on the item row existing.
    ''' </summary>
    Private Sub carregarVariaveisImpostoItemNota()

        ' ITENS DE NOTAS FISCAIS
        Dim result As DbDataReader = Nothing

        Try

            ' CARREGAR DADOS
            result = ModuloDataBase.selecionarSQL("select item_da_venda.nqtde, item_da_venda.nunitario, item_da_venda.ntotal, item_da_venda.nbase_comissao, peca.cidentificacao, peca.ncodigo, peca.ccor, peca.ctamanho, produto.norigem_mercadoria, produto.ncsosn, produto.cncm, produto.cusar_ean_peca, produto.cmodelo, subgrupo.cdescricao as descsub, marca.cnome as nomemarca from item_da_venda, peca, produto, marca, subgrupo, grupo where item_da_venda.ncodigo = " + codigoItemVenda + " and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and subgrupo.ngrupo = grupo.ncodigo")

            result.Read()

            codigoPeca = result.Item("ncodigo").ToString
            ' Description is the identification, subgroup, brand, model, color and size joined by
            ' " \ ", with accents removed and cut to 120 characters; it also serves in error
            ' messages.
            descricaoPeca = ModuloUteisNFe.cortarTexto(ModuloImpressos.retiraacentos(result.Item("cidentificacao").ToString + " \ " + result.Item("descsub").ToString + " \ " + result.Item("nomemarca").ToString + " \ " + result.Item("cmodelo").ToString + " \ " + result.Item("ccor").ToString + " \ " + result.Item("ctamanho").ToString), 120)
            ncmPeca = result.Item("cncm").ToString
            valorTotalItemNota = CDbl((result.Item("nbase_comissao"))).ToString
            result.Close()

            ' VALIDAR DADOS
            If ncmPeca.Length = 0 Then
                ' Only an empty NCM is rejected here; any other value is checked later against the
                ' IBPT table.
                Throw New Exception("O código NCM da peça (" + descricaoPeca + ") não foi informado.")
            End If


        Catch ex As Exception

            If result IsNot Nothing Then
                result.Close()
            End If

            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Reads the establishment with ncodigo 1 joined to its city, normalizes every field and then
    ''' validates them. CNPJ, IE, CEP and phone keep only their digits, so a CEP typed with a dot
    ''' and a dash becomes eight plain digits. Validation runs after the reader is closed, and the
    ''' first failing check throws.
    ''' </summary>
    Private Sub carregarVariaveisEmitente()

        ' DADOS DO EMITENTE
        Dim result As DbDataReader = Nothing

        Try

            ' CARREGAR DADOS
            result = ModuloDataBase.selecionarSQL("select estabelecimento.cim, estabelecimento.ccnae, estabelecimento.cendereco, estabelecimento.cbairro, estabelecimento.ccep, estabelecimento.cfone, estabelecimento.ccnpj, estabelecimento.crazaosocial, estabelecimento.cfantasia, estabelecimento.cie, estabelecimento.cnumero, cidade.cuf_ibge, cidade.cmunicipio_ibge, cidade.cnome, cidade.cuf from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo and estabelecimento.ncodigo = 1")

            result.Read()

            cnpjEmitente = ModuloValidacoes.extrairNumeros(result.Item("ccnpj").ToString)
            inscricaoEstadualEmitente = ModuloValidacoes.extrairNumeros(result.Item("cie").ToString)
            razaoSocialEmitente = Trim(ModuloImpressos.retiraacentos(result.Item("crazaosocial").ToString))
            fantasiaEmitente = Trim(ModuloImpressos.retiraacentos(result.Item("cfantasia").ToString))
            codigoEstadoIbgeEmitente = Trim(result.Item("cuf_ibge").ToString)
            codigoCidadeIbgeEmitente = Trim(result.Item("cmunicipio_ibge").ToString)
            enderecoEmitente = Trim(ModuloImpressos.retiraacentos(result.Item("cendereco").ToString))
            numeroEmitente = Trim(ModuloImpressos.retiraacentos(result.Item("cnumero").ToString))
            bairroEmitente = Trim(ModuloImpressos.retiraacentos(result.Item("cbairro").ToString))
            nomeCidadeEmitente = Trim(ModuloImpressos.retiraacentos(result.Item("cnome").ToString))
            nomeEstadoEmitente = Trim(ModuloImpressos.retiraacentos(result.Item("cuf").ToString))
            ' The CEP is cut to 8 digits before the length check, so a longer digit string passes
            ' after truncation while a shorter one is rejected.
            cepEmitente = ModuloUteisNFe.cortarTexto(ModuloValidacoes.extrairNumeros(result.Item("ccep").ToString), 8)
            foneEmitente = ModuloUteisNFe.cortarTexto(ModuloValidacoes.extrairNumeros(result.Item("cfone").ToString), 14)
            inscricaoMunicipalEmitente = result.Item("cim").ToString
            cnaeEmitente = result.Item("ccnae").ToString
            ' Country values are constants rather than database data, and group E05 reuses them
            ' for the recipient.
            codigoPaisEmitente = "1058"
            nomePaisEmitente = "Brasil"

            result.Close()

            ' VALIDAR DADOS
            If ModuloValidacoes.validarCNPJ(cnpjEmitente) = False Then
                Throw New Exception("O CNPJ do estabelecimento não foi informado ou não é um CNPJ válido.")
            End If

            If inscricaoEstadualEmitente.Length = 0 Then
                Throw New Exception("A inscrição estadual do estabelecimento não é válida.")
            End If

            If razaoSocialEmitente.Length = 0 Then
                Throw New Exception("A razão social do estabelecimento não foi informada.")
            End If

            ' The IBGE codes must be exactly 2 characters for the state and 7 for the city after
            ' trimming; group B and the access key rely on these lengths.
            If codigoEstadoIbgeEmitente.Length <> 2 Then
                Throw New Exception("O código do IBGE para a UF do estabelecimento não foi informado ou não é um código válido de 2 dígitos.")
            End If

            If codigoCidadeIbgeEmitente.Length <> 7 Then
                Throw New Exception("O código do IBGE para a cidade do estabelecimento não foi informado ou não é um código válido de 7 dígitos.")
            End If

            If enderecoEmitente.Length = 0 Then
                Throw New Exception("O endereço do estabelecimento emitente não foi informado.")
            End If

            If cepEmitente.Length <> 8 Then
                Throw New Exception("O CEP do estabelecimento não foi informado ou não é um CEP válido de 8 dígitos.")
            End If

            If numeroEmitente.Length = 0 Then
                Throw New Exception("O número do endereço do estabelecimento emitente não foi informado.")
            End If

            If bairroEmitente.Length = 0 Then
                Throw New Exception("O bairro do estabelecimento emitente não foi informado.")
            End If

            If cnaeEmitente.Length = 0 Then
                Throw New Exception("A CNAE do estabelecimento não foi informada.")
            End If

            If inscricaoMunicipalEmitente.Length = 0 Then
                Throw New Exception("A inscrição municipal do estabelecimento não foi informada.")
            End If

        Catch ex As Exception

            If result IsNot Nothing Then
                result.Close()
            End If

            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Copies the configured ambient, series, time zone and additional information into module
    ''' fields; it has no database access.
    ''' </summary>
    Private Sub carregarVariaveisConfiguracao()

        tipoAmbiente = ModuloInicial.config.tipoAmbiente
        serieNota = ModuloInicial.config.serieNFe
        fusoHorarioGMT = ModuloInicial.config.fusoHorarioGMT
        informacoesAdicionais = ModuloImpressos.retiraacentos(ModuloInicial.config.infAdicionais)

        ' VALIDAR DADOS
        If serieNota.Length <> 3 Then
            Throw New Exception("A série da NFe não foi configurada ou não é uma série válida de 3 dígitos.")
        End If

        ' The 2000-character limit is checked after accents are stripped.
        If informacoesAdicionais.Length > 2000 Then
            Throw New Exception("O tamanho do texto das informações adicionais excede o máximo suportado.")
        End If

    End Sub


    ''' <summary>
    ''' Loads the sale header, derives discounts or additions and the payment form, validates the
    ''' invoice number and finally builds the access key and its check digit. It must run after
    ''' carregarVariaveisEmitente, because the key uses the emitter's state code and CNPJ.
    ''' </summary>
    Private Sub carregarVariaveisNota()

        ' NOTA FISCAL
        Dim result As DbDataReader = Nothing

        Try

            ' CARREGAR DADOS
            result = ModuloDataBase.selecionarSQL("select venda.thora, venda.cobs, venda.ddata, venda.cnumero, venda.ccfop, venda.nvalor, venda.nvalor_corrigido from venda where ncodigo = " + codigoVenda.ToString)

            result.Read()

            ' The raw date text is kept and formatted later with formatarData, as yyMM for the key
            ' and yyyy-MM-dd for group B.
            dataEmissaoNota = result.Item("ddata").ToString

            numeroNota = Trim(result.Item("cnumero").ToString)
            cfopNota = result.Item("ccfop").ToString
            valorProdutosNota = ModuloUteisNFe.formatarNumero(result.Item("nvalor").ToString)
            valorFinalNota = ModuloUteisNFe.formatarNumero(result.Item("nvalor_corrigido").ToString)
            observacoesNota = ModuloImpressos.retiraacentos(result.Item("cobs").ToString)
            horaEmissaoNota = ModuloValidacoes.formatarData(result.Item("thora").ToString, "HH:mm:ss")

            'CALCULO PARA SABER O VALOR DOS DESCONTOS E ACRESCIMOS NO VALOR FINAL DOS PRODUTOS
            If CDbl(result.Item("nvalor")) > CDbl(result.Item("nvalor_corrigido")) Then

                valorAcrescimosNota = "0"
                valorDescontosNota = ModuloUteisNFe.formatarNumero((CDbl(result.Item("nvalor")) - CDbl(result.Item("nvalor_corrigido"))).ToString)

            Else

                valorDescontosNota = "0"
                valorAcrescimosNota = ModuloUteisNFe.formatarNumero((CDbl(result.Item("nvalor_corrigido")) - CDbl(result.Item("nvalor"))).ToString)

            End If

            result.Close()

            'PARA VER QUANTAS PARCELAS TEM NA VENDA
            'Forma de Pagamento
            '- à vista 0 
            '- a prazo 1 
            result = ModuloDataBase.selecionarSQL("select count(*) from venda, conta_receber where venda.ncodigo = " + codigoVenda.ToString + " and venda.ncodigo = conta_receber.nvenda and venda.ddata <> conta_receber.dvencimento")

            result.Read()

            ' The count column is read by the name "count", so the database must label count(*)
            ' that way.
            If CInt(result.Item("count")) = 0 Then
                formaPagamento = "0"
            Else
                formaPagamento = "1"
            End If

            result.Close()


            ' VALIDAR DADOS
            If numeroNota = "" OrElse numeroNota.Length > 9 Then
                Throw New Exception("O número da nota fiscal não é válido.")
            End If


            'CHAVE DE ACESSO E DIGITO VERIFICADOR
            chaveAcesso = gerarChaveAcessoNFE()
            digitoVerificadorChaveAcesso = ModuloUteisNFe.calcularModulo11(chaveAcesso)


        Catch ex As Exception

            If result IsNot Nothing Then
                result.Close()
            End If

            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Loads one receivable by its code into the fields written by criarGrupoY07; the due date is
    ''' formatted as yyyy-MM-dd and the value through formatarNumero.
    ''' </summary>
    Private Sub carregarVariaveisDuplicatas()

        Dim result As DbDataReader = Nothing

        Try

            'carregar dados
            result = ModuloDataBase.selecionarSQL("select conta_receber.cparcela, conta_receber.dvencimento, conta_receber.nvalor from conta_receber where conta_receber.ncodigo = " + codigoContaReceber)

            result.Read()


            numeroDuplicata = result.Item("cparcela").ToString
            valorDuplicata = ModuloUteisNFe.formatarNumero(result.Item("nvalor").ToString)
            vencimentoDuplicata = ModuloValidacoes.formatarData(result.Item("dvencimento").ToString, "yyyy-MM-dd")

            result.Close()

        Catch ex As Exception

            If result IsNot Nothing Then
                result.Close()
            End If

            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Loads the client of the current sale and its city, then decides between natural person and
    ''' company and fills the name, IE indicator, document digits and address. The validation runs
    ''' after the reader is closed; the recipient's CEP, phone and e-mail are cut to their maximum
    ''' lengths but never checked.
    ''' </summary>
    Private Sub carregarVariaveisDestinatario()

        ' DADOS DO DESTINATARIO
        Dim result As DbDataReader = Nothing

        Try

            ' CARREGAR DADOS
            result = ModuloDataBase.selecionarSQL("select cliente.cfone, cliente.ccep, cliente.cbairro, cliente.cnumero, cliente.cendereco, cliente.ccnpj, cliente.nfisica_juridica, cliente.crazao, cliente.cfantasia, cliente.cie, cliente.cemail, cidade.cmunicipio_ibge, cidade.cuf, cidade.cnome from venda, cliente, cidade where venda.ncodigo = " + codigoVenda + " and venda.ncliente = cliente.ncodigo and cliente.ncidade = cidade.ncodigo")

            result.Read()

            ' Only the value 0 marks a natural person; any other number is treated as a company.
            If CInt(result.Item("nfisica_juridica")) = 0 Then
                destinatarioPessoaFisica = True
            Else
                destinatarioPessoaFisica = False
            End If

            ' A natural person's name comes from cfantasia, a company's from crazao, both trimmed,
            ' accent-stripped and cut to 60 characters.
            If destinatarioPessoaFisica = True Then
                razaoSocialDestinatario = ModuloUteisNFe.cortarTexto(ModuloImpressos.retiraacentos(Trim(result.Item("cfantasia").ToString)), 60)
            Else
                razaoSocialDestinatario = ModuloUteisNFe.cortarTexto(ModuloImpressos.retiraacentos(Trim(result.Item("crazao").ToString)), 60)
            End If

            If destinatarioPessoaFisica = False Then
                inscricaoEstadualDestinatario = ""

                ' The comparison with ISENTO is exact and case-sensitive. Any other text,
                ' including an empty one, gives indicator "1" with its digits cut to 14, while
                ' ISENTO gives "2" with an empty IE.
                If result.Item("cie").ToString <> "ISENTO" Then

                    inscricaoEstadualDestinatario = ModuloUteisNFe.cortarTexto(ModuloValidacoes.extrairNumeros(result.Item("cie").ToString), 14)
                    indicadorInscricaoEstadual = "1"

                Else

                    indicadorInscricaoEstadual = "2"

                End If

            Else
                ' A natural person always gets an empty IE and indicator "9".
                inscricaoEstadualDestinatario = ""
                indicadorInscricaoEstadual = "9"

            End If

            emailDestinatario = ModuloUteisNFe.cortarTexto(result.Item("cemail").ToString, 60)
            'campo é opcional, mas se preenchido deve ser um email válido.

            cnpjDestinatario = ModuloValidacoes.extrairNumeros(result.Item("ccnpj").ToString) 'CPF ou CNPJ do destinatário
            enderecoDestinatario = ModuloUteisNFe.cortarTexto(ModuloImpressos.retiraacentos(Trim(result.Item("cendereco").ToString)), 60)
            numeroEnderecoDestinatario = ModuloImpressos.retiraacentos(Trim(result.Item("cnumero").ToString))
            bairroDestinatario = ModuloImpressos.retiraacentos(Trim(result.Item("cbairro").ToString))
            codigoCidadeIbgeDestinatario = Trim(result.Item("cmunicipio_ibge").ToString)
            nomeCidadeDestinatario = ModuloImpressos.retiraacentos(Trim(result.Item("cnome").ToString))
            nomeEstadoDestinatario = ModuloImpressos.retiraacentos(Trim(result.Item("cuf").ToString))
            cepDestinatario = ModuloUteisNFe.cortarTexto(ModuloValidacoes.extrairNumeros(result.Item("ccep").ToString), 8)
            foneDestinatario = ModuloUteisNFe.cortarTexto(ModuloValidacoes.extrairNumeros(result.Item("cfone").ToString), 14)

            result.Close()

            ' VALIDAR DADOS
            If razaoSocialDestinatario.Length = 0 Then
                Throw New Exception("O nome ou a razão social do cliente não foi informado.")
            End If

            ' The document is accepted when it validates either as a CPF or as a CNPJ, so the E02
            ' or E03 choice rests only on nfisica_juridica, not on which check passed.
            If ModuloValidacoes.validarCPF(cnpjDestinatario) = False AndAlso ModuloValidacoes.validarCNPJ(cnpjDestinatario) = False Then
                Throw New Exception("O CPF ou CNPJ do cliente não foi informado ou não é válido.")
            End If

            If enderecoDestinatario.Length = 0 Then
                Throw New Exception("O endereço do cliente não foi informado.")
            End If

            If numeroEnderecoDestinatario.Length = 0 Then
                Throw New Exception("O número do endereço do cliente não foi informado.")
            End If

            If bairroDestinatario.Length = 0 Then
                Throw New Exception("O bairro do cliente não foi informado.")
            End If

            If codigoCidadeIbgeDestinatario.Length <> 7 Then
                Throw New Exception("O código do IBGE para a cidade do cliente não foi informado ou não é um código válido de 7 dígitos.")
            End If


        Catch ex As Exception

            If result IsNot Nothing Then
                result.Close()
            End If

            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Loads one sale item joined to its part, product, brand, subgroup and group, and fills every
    ''' field that the item groups H through S read. Quantity, unit value and total are formatted
    ''' through formatarNumero. The difference between ntotal and the net value nbase_comissao
    ''' becomes either a discount or an addition for the item.
    ''' </summary>
    Private Sub carregarVariaveisItemNota()

        ' ITENS DE NOTAS FISCAIS
        Dim result As DbDataReader = Nothing

        Try

            ' CARREGAR DADOS
            result = ModuloDataBase.selecionarSQL("select item_da_venda.nqtde, item_da_venda.nunitario, item_da_venda.ntotal, item_da_venda.nbase_comissao, peca.cidentificacao, peca.ncodigo, peca.ccor, peca.ctamanho, produto.norigem_mercadoria, produto.ncsosn, produto.cncm, produto.cusar_ean_peca, produto.cmodelo, subgrupo.cdescricao as descsub, marca.cnome as nomemarca from item_da_venda, peca, produto, marca, subgrupo, grupo where item_da_venda.ncodigo = " + codigoItemVenda + " and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and subgrupo.ngrupo = grupo.ncodigo")

            result.Read()

            codigoPeca = result.Item("ncodigo").ToString
            descricaoPeca = ModuloUteisNFe.cortarTexto(ModuloImpressos.retiraacentos(result.Item("cidentificacao").ToString + " \ " + result.Item("descsub").ToString + " \ " + result.Item("nomemarca").ToString + " \ " + result.Item("cmodelo").ToString + " \ " + result.Item("ccor").ToString + " \ " + result.Item("ctamanho").ToString), 120)
            ncmPeca = result.Item("cncm").ToString
            origemMercadoria = result.Item("norigem_mercadoria").ToString
            csosnMercadoria = result.Item("ncsosn").ToString
            quantidadeComercialItemNota = ModuloUteisNFe.formatarNumero(result.Item("nqtde").ToString)
            valorUnitarioItemNota = ModuloUteisNFe.formatarNumero(result.Item("nunitario").ToString)
            valorTotalItemNota = ModuloUteisNFe.formatarNumero(result.Item("ntotal").ToString)
            acrescimosItemNota = ""
            descontosItemNota = ""
            ' For example ntotal 100 with nbase_comissao 95 gives a discount of 5; 100 with 105
            ' gives additions of 5; equal values leave both fields empty.
            If CDbl(result.Item("ntotal")) > CDbl(result.Item("nbase_comissao")) Then
                descontosItemNota = ModuloUteisNFe.formatarNumero(CStr(CDbl(result.Item("ntotal")) - CDbl(result.Item("nbase_comissao"))))
            ElseIf CDbl(result.Item("nbase_comissao")) > CDbl(result.Item("ntotal")) Then
                acrescimosItemNota = ModuloUteisNFe.formatarNumero(CStr(CDbl(result.Item("nbase_comissao")) - CDbl(result.Item("ntotal"))))
            End If

            ' The product's cusar_ean_peca flag must read exactly "Sim" for the part's
            ' identification to be used as its EAN.
            If result.Item("cusar_ean_peca").ToString = "Sim" Then
                codigoEanPeca = result.Item("cidentificacao").ToString
            Else
                codigoEanPeca = ""
            End If

            result.Close()

            ' VALIDAR DADOS
            If ncmPeca.Length = 0 Then
                Throw New Exception("O código NCM da peça (" + descricaoPeca + ") não foi informado.")
            End If

            ' Only the exact text "1" is rejected; an empty CSOSN passes this check.
            If csosnMercadoria = "1" Then
                Throw New Exception("A CSOSN da peça (" + descricaoPeca + ")  não foi informada.")
            End If

        Catch ex As Exception

            If result IsNot Nothing Then
                result.Close()
            End If

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Looks up the national rate for an NCM in tabelancmibpt. The NCM is used with LIKE after
    ''' doubling single quotes, no wildcards are added, and only the first returned row is read. A
    ''' missing row leaves the rate at 0, and the zero check then throws with the description of the
    ''' item most recently loaded.
    ''' </summary>
    Private Function getAliquotaItemNota(ncm As String) As Double

        Dim result As DbDataReader = Nothing
        Dim aliquotaNacional As Double

        Try

            result = ModuloDataBase.selecionarSQL("select naliqnac from tabelancmibpt where cncm like '" + ncm.Replace("'", "''") + "';")

            If (result.Read()) Then
                aliquotaNacional = CDbl(result.Item("naliqnac"))
            End If
            result.Close()

            If aliquotaNacional = 0.0 Then
                Throw New Exception("O código NCM da peça (" + descricaoPeca + ") não foi localizado na tabela do IBPT.")
            End If

            Return aliquotaNacional

        Catch ex As Exception

            If result IsNot Nothing Then
                result.Close()
            End If

            Throw ex

        End Try

    End Function


    ''' <summary>
    ''' Tax estimate as a percentage of the value, for example 200 at 12.5 gives 200 * 12.5 / 100 =
    ''' 25.
    ''' </summary>
    Private Function getCalculoImpostoItemNota(valorLiquido As Double, aliquotaNcm As Double) As Double
        Return valorLiquido * aliquotaNcm / 100
    End Function

#End Region

End Module
