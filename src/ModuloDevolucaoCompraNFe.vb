Imports Npgsql
Imports System.Text

''' <summary>
''' Builds the pipe-separated NF-e import text for purchase returns. The loaders and the group
''' builders pass all data through the private fields below, so the module holds one export at a
''' time and the call order in gerarNFeDevolucaoCompra matters.
''' </summary>
Public Module ModuloDevolucaoCompraNFe

    ''' <summary>
    ''' Emitter fields are filled once per export by carregarVariaveisEmitente and reused for every
    ''' note in the list.
    ''' </summary>
    Private cnpjEmitente As String
    Private inscricaoEstadualEmitente As String
    Private razaoSocialEmitente As String
    Private fantasiaEmitente As String
    Private codigoEstadoIbgeEmitente As String
    Private codigoCidadeIbgeEmitente As String
    Private enderecoEmitente As String
    Private numeroEmitente As String
    Private bairroEmitente As String
    Private nomeCidadeEmitente As String
    Private nomeEstadoEmitente As String
    Private cepEmitente As String
    Private foneEmitente As String
    Private codigoPaisEmitente As String
    Private nomePaisEmitente As String
    Private cnaeEmitente As String
    Private inscricaoMunicipalEmitente As String

    ''' <summary>
    ''' Note fields are overwritten for each ID. chaveAcesso and digitoVerificadorChaveAcesso are
    ''' built from the emitter fields, so those must already be loaded.
    ''' </summary>
    Private codigoDevolucaoCompra As String
    Private chaveAcesso As String
    Private digitoVerificadorChaveAcesso As String
    Private dataEmissaoNota As String
    Private numeroNota As String
    Private cfopNota As String
    Private valorProdutosNota As String
    Private valorFinalNota As String
    Private observacoesNota As String
    Private tipoAmbiente As String
    Private serieNota As String
    Private indicadorLocalDestino As String
    Private fusoHorarioGMT As String

    ''' <summary>
    ''' Recipient fields are reloaded for each note by carregarVariaveisDestinatario.
    ''' </summary>
    Private razaoSocialDestinatario As String
    Private inscricaoEstadualDestinatario As String
    Private indicadorInscricaoEstadual As String
    Private emailDestinatario As String
    Private cnpjDestinatario As String
    Private enderecoDestinatario As String
    Private numeroEnderecoDestinatario As String
    Private bairroDestinatario As String
    Private codigoCidadeIbgeDestinatario As String
    Private nomeCidadeDestinatario As String
    Private nomeEstadoDestinatario As String
    Private cepDestinatario As String
    Private foneDestinatario As String


    ''' <summary>
    ''' Item fields are reloaded for each item by carregarVariaveisItemNota.
    ''' </summary>
    Private codigoPecaDevolucaoCompra As String
    Private sequenciaAtualItem As Integer
    Private codigoPeca As String
    Private codigoEanPeca As String
    Private descricaoPeca As String
    Private ncmPeca As String
    Private quantidadeComercialItemNota As String
    Private valorUnitarioItemNota As String
    Private valorTotalItemNota As String
    Private origemMercadoria As String
    Private csosnMercadoria As String

    ''' <summary>
    ''' Returns one text that holds every note in listaIDs, in list order. A failing note throws and
    ''' no partial text is returned, so one bad invoice stops the whole batch. Each ID must convert
    ''' to String and be a devolucao_compra code.
    ''' </summary>
    Public Function gerarNFeDevolucaoCompra(ByVal listaIDs As IList) As StringBuilder
        Dim conteudo As New StringBuilder
        Dim registro As Common.DbDataReader = Nothing
        Try

            'Chamar as sub rotinas que irao buscar as informacoes da NFe no banco
            carregarVariaveisConfiguracao()
            ' Configuration and emitter must load before the loop, because carregarVariaveisNota
            ' builds the access key from the series, the emitter UF code and the emitter CNPJ.
            carregarVariaveisEmitente()

            'Montar o grupo da Nota Fiscal, onde informamos a quantidade de notas que estao no arquivo
            conteudo.AppendLine(criarGrupoNotaFiscal(listaIDs))

            'Inicio do for que varre a lista de IDs para montar o TXT com todas as notas de devolucao contidas na lista
            For Each objetoID As Object In listaIDs
                ' Every loader below reads this field, so it must be set before them.
                codigoDevolucaoCompra = objetoID

                'Chamar as sub rotinas para buscar as variaveis da nota atual
                carregarVariaveisNota()
                carregarVariaveisDestinatario()
                ' Compares the UF names of both parties after trim and accent removal, and the
                ' comparison is case-sensitive. This must run after carregarVariaveisDestinatario.
                ' Only 1 (same UF) or 2 (different UF) is ever produced.
                If nomeEstadoEmitente = nomeEstadoDestinatario Then
                    indicadorLocalDestino = "1"
                Else
                    indicadorLocalDestino = "2"
                End If


                'Criar o grupo A -> Informacoes da chave de acesso da nota
                conteudo.AppendLine(criarGrupoA())

                'Criar o grupo B -> Informacoes de identificacao do documento
                conteudo.AppendLine(criarGrupoB())

                'Criar o grupo C -> Informacoes do emitente
                conteudo.AppendLine(criarGrupoC())

                'Criar o subgrupo C02 -> CNPJ do emitente
                conteudo.AppendLine(criarGrupoC02())

                'Criar o subgrupo C05 -> Endereco do emitente
                conteudo.AppendLine(criarGrupoC05())

                'Criar o grupo E -> Informacoes do destinatario
                conteudo.AppendLine(criarGrupoE())

                'Criar o subgrupo E02 -> CNPJ do destinatario
                conteudo.AppendLine(criarGrupoE02())

                'Criar o subgrupo E05 -> Endereco do destinatario
                conteudo.AppendLine(criarGrupoE05())


                'Zerar a variavel de sequencia dos itens da nota
                sequenciaAtualItem = 0

                'Selecionar os itens da nota atual
                registro = selecionarSQL("select peca_devolucao_compra.ncodigo from peca_devolucao_compra where peca_devolucao_compra.ndevolucao_compra = " & codigoDevolucaoCompra & " order by peca_devolucao_compra.ncodigo")
                ' Items are numbered in ncodigo order. The counter is reset above, so numbering
                ' starts at 1 for each note. The group builders in this loop must run after
                ' carregarVariaveisItemNota, which overwrites the item fields for each row.
                While registro.Read
                    codigoPecaDevolucaoCompra = registro("ncodigo").ToString

                    'Incrementar a sequencia da peca atual
                    sequenciaAtualItem += 1

                    'Chamar a sub-rotina que busca as variaveis do item da nota
                    carregarVariaveisItemNota()

                    'Criar o grupo H -> Informacoes do item da nota fiscal
                    conteudo.AppendLine(criarGrupoH())

                    'Criar o subgrupo I -> Dados dos produtos
                    conteudo.AppendLine(criarGrupoI())

                    'Criar o grupo M -> Tributos incidentes no produto
                    conteudo.AppendLine(criarGrupoM())

                    'Criar o grupo N -> Tributacao normal do produto
                    conteudo.AppendLine(criarGrupoN())

                    'Criar o subgrupo N10d -> Tributacao normal ICMS, CSOSN
                    conteudo.AppendLine(criarGrupoN10d())

                    'Criar o grupo Q -> Tributcao PIS
                    conteudo.AppendLine(criarGrupoQ())

                    'Criar o subgrupo Q05 -> Tributacao PIS aliquota
                    conteudo.AppendLine(criarGrupoQ05())

                    'Criar o subgrupo Q07 -> Tributacao PIS aliquota por unidade de media
                    conteudo.AppendLine(criarGrupoQ07())

                    'Criar o grupo S -> Tributacao COFINS
                    conteudo.AppendLine(criarGrupoS())

                    'Criar o subgrupo S05 -> Tributacao COFINS aliquota
                    conteudo.AppendLine(criarGrupoS05())

                    'Criar o subgrupo S07 -> Tributacao COFINS aliquota por unidade de media
                    conteudo.AppendLine(criarGrupoS07())
                End While
                ' Closed before the next note reuses this variable for a new reader. The catch
                ' only closes the reader still held here.
                registro.Close()

                'Criar o grupo W -> Totais da NFe
                conteudo.AppendLine(criarGrupoW())

                'Criar o subgrupo W02 -> Total dos itens da NFe
                conteudo.AppendLine(criarGrupoW02())

                'Criar o grupo X -> Modalidade do Frete
                conteudo.AppendLine(criarGrupoX())

                'Criar o grupo Z -> Informacoes Adicionais
                conteudo.AppendLine(criarGrupoZ())

            Next

            Return conteudo

        Catch ex As Exception
            If Not registro Is Nothing Then
                registro.Close()
            End If
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Writes listaIDs.Count, so every ID must yield exactly one note. The loop writes one note per
    ''' ID or throws.
    ''' </summary>
    Private Function criarGrupoNotaFiscal(ByVal listaIDs As IList) As String
        Dim conteudo As New StringBuilder

        'Informacao obrigatoria de quantas notas estao sendo montadas no TXT
        conteudo.Append("NOTA FISCAL")
        conteudo.Append("|")
        conteudo.Append(listaIDs.Count.ToString())
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    ''' <summary>
    ''' Builds the 43-digit key without its check digit. Example: UF 2 + yyMM 4 + CNPJ 14 + model 2
    ''' + series 3 + number 9 + emission type 1 + numeric code 8 = 43. The digit from
    ''' calcularModulo11 brings it to 44. This length only holds when the CNPJ has 14 digits and the
    ''' series has 3, which is why the series length is checked in carregarVariaveisConfiguracao.
    ''' </summary>
    Private Function gerarChaveAcessoNFE() As String
        Dim conteudo As New StringBuilder

        conteudo.Append(codigoEstadoIbgeEmitente)
        conteudo.Append(formatarData(dataEmissaoNota, "yyMM"))
        ' The CNPJ goes in as stored, without the padding that group C02 applies.
        conteudo.Append(cnpjEmitente)
        conteudo.Append("55") 'Modelo fixo da NFe
        conteudo.Append(config.serieNFe)
        conteudo.Append(completarComZeros(numeroNota, 9))
        conteudo.Append("1") 'Tipo de emissao fixo como normal
        ' This 8-position value is written again as the numeric code in group B, and the two must
        ' stay equal.
        conteudo.Append(completarComZeros(numeroNota, 8)) 'Código numerico da NFe, repetido o numero da nota mesmo

        Return conteudo.ToString
    End Function

    Private Function criarGrupoA() As String
        Dim conteudo As New StringBuilder
        conteudo.Append("A")
        conteudo.Append("|")
        conteudo.Append("3.10") 'Versao do leiaute da NFe
        conteudo.Append("|")
        ' The ID is "NFe" followed by the 44-digit key, 47 characters in all.
        conteudo.Append("NFe" & chaveAcesso & digitoVerificadorChaveAcesso) 'ID concatenado com a chave da NFe
        conteudo.Append("|")
        conteudo.Append("") 'Campo opcional ID token
        conteudo.Append("|")
        Return conteudo.ToString
    End Function

    Private Function criarGrupoB() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("B")
        conteudo.Append("|")
        conteudo.Append(codigoEstadoIbgeEmitente)
        conteudo.Append("|")
        conteudo.Append(completarComZeros(numeroNota, 8)) 'Chave numerica da NFe
        conteudo.Append("|")
        conteudo.Append("devolução") 'Fixo como "devolucao" para informar que eh uma devolucao
        conteudo.Append("|")
        conteudo.Append("2") 'Fixo como 2 de saida
        conteudo.Append("|")
        conteudo.Append("55") 'Modelo fixo da NFe
        conteudo.Append("|")
        ' The key uses the series as text, but this field takes its integer value: series "001"
        ' becomes 1 here. A non-numeric series throws at this line.
        conteudo.Append(CInt(Int(config.serieNFe)))
        conteudo.Append("|")
        conteudo.Append(numeroNota)
        conteudo.Append("|")
        ' The date comes from the stored issue date. The time is the machine clock at export,
        ' turned to text in the current culture's time format. Emission and exit get the same
        ' value, and fusoHorarioGMT is appended unchanged.
        conteudo.Append(formatarData(dataEmissaoNota, "yyyy-MM-dd") & "T" & TimeOfDay & fusoHorarioGMT) 'Dia de emissao, formato obrigatorio aaaa-MM-mmThh:mm:ss+-HH:mm
        conteudo.Append("|")
        conteudo.Append(formatarData(dataEmissaoNota, "yyyy-MM-dd") & "T" & TimeOfDay & fusoHorarioGMT) 'Dia de saida, formato obrigatorio aaaa-MM-mmThh:mm:ss+-HH:mm
        conteudo.Append("|")
        conteudo.Append("1") 'Tipo de impressao fixa como retrato
        conteudo.Append("|")
        conteudo.Append(indicadorLocalDestino)
        conteudo.Append("|")
        conteudo.Append(codigoCidadeIbgeEmitente)
        conteudo.Append("|")
        conteudo.Append("1") 'Forma de emissao fixa como 1
        conteudo.Append("|")
        conteudo.Append("1") 'Finalidade de emissao, fixo como 1
        conteudo.Append("|")
        ' Must be the digit computed for chaveAcesso, the same one appended to the ID in group A.
        conteudo.Append(digitoVerificadorChaveAcesso)
        conteudo.Append("|")
        conteudo.Append(tipoAmbiente)
        conteudo.Append("|")
        conteudo.Append("1") 'Tipo de operacao fixo como 1
        conteudo.Append("|")
        conteudo.Append("0")  'Informatico z nro da nota fiscal complementar
        conteudo.Append("|")
        conteudo.Append("0") 'Numerico z nro da numeracao da devolucao
        conteudo.Append("|")
        conteudo.Append("3") 'Processo de emissao
        conteudo.Append("|")
        conteudo.Append("3.10.37") 'Versao do aplicativo que emite NFe
        conteudo.Append("|")
        conteudo.Append("") 'Informatico A data e hora de entrada em contingencia
        conteudo.Append("|")
        conteudo.Append("") 'Informatico z justificativa da entrada em contingencia
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoC() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("C")
        conteudo.Append("|")
        conteudo.Append(cortarTexto(razaoSocialEmitente, 60))
        conteudo.Append("|")
        conteudo.Append(cortarTexto(fantasiaEmitente, 60))
        conteudo.Append("|")
        conteudo.Append(inscricaoEstadualEmitente)
        conteudo.Append("|")
        conteudo.Append("") 'Informatico A Inscricao Estadual do substituto tributario
        conteudo.Append("|")
        conteudo.Append(inscricaoMunicipalEmitente)
        conteudo.Append("|")
        conteudo.Append(cnaeEmitente)
        conteudo.Append("|")
        ' Regime 1 matches the CSOSN-based ICMS group N10d written for each item.
        conteudo.Append("1") 'Fixo como 1 - Simples Nacional
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoC02() As String
        Dim conteudo As New StringBuilder
        conteudo.Append("C02")
        conteudo.Append("|")
        ' This padding does not reach the access key, which uses cnpjEmitente as stored.
        conteudo.Append(completarComZeros(cnpjEmitente, 14))
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoC05() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("C05")
        conteudo.Append("|")
        conteudo.Append(enderecoEmitente)
        conteudo.Append("|")
        conteudo.Append(numeroEmitente)
        conteudo.Append("|")
        conteudo.Append("") 'Informatico A Complemento do endereco
        conteudo.Append("|")
        conteudo.Append(bairroEmitente)
        conteudo.Append("|")
        conteudo.Append(codigoCidadeIbgeEmitente)
        conteudo.Append("|")
        conteudo.Append(nomeCidadeEmitente)
        conteudo.Append("|")
        conteudo.Append(nomeEstadoEmitente)
        conteudo.Append("|")
        conteudo.Append(cepEmitente)
        conteudo.Append("|")
        conteudo.Append(codigoPaisEmitente) 'Codigo do Brasil
        conteudo.Append("|")
        conteudo.Append(nomePaisEmitente)
        conteudo.Append("|")
        conteudo.Append(foneEmitente)
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoE() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("E")
        conteudo.Append("|")
        conteudo.Append(razaoSocialDestinatario)
        conteudo.Append("|")
        conteudo.Append(indicadorInscricaoEstadual)
        conteudo.Append("|")
        conteudo.Append(inscricaoEstadualDestinatario)
        conteudo.Append("|")
        conteudo.Append("") 'Informatico trim A An 0-14  Inscricao na SUFRAMA
        conteudo.Append("|")
        conteudo.Append("") 'Informatico trim A An 2-60  Inscricao municipal de prestacao de servicos
        conteudo.Append("|")
        conteudo.Append(emailDestinatario)
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoE02() As String
        Dim conteudo As New StringBuilder
        conteudo.Append("E02")
        conteudo.Append("|")
        conteudo.Append(cnpjDestinatario)
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoE05() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("E05")
        conteudo.Append("|")
        conteudo.Append(enderecoDestinatario)
        conteudo.Append("|")
        conteudo.Append(numeroEnderecoDestinatario)
        conteudo.Append("|")
        conteudo.Append("") 'Informatico trim E05 Campo de endereco E16 Complemento
        conteudo.Append("|")
        conteudo.Append(bairroDestinatario)
        conteudo.Append("|")
        conteudo.Append(codigoCidadeIbgeDestinatario)
        conteudo.Append("|")
        conteudo.Append(nomeCidadeDestinatario)
        conteudo.Append("|")
        conteudo.Append(nomeEstadoDestinatario)
        conteudo.Append("|")
        conteudo.Append(cepDestinatario)
        conteudo.Append("|")
        ' Country code and name come from the emitter fields, so the supplier is always written as
        ' located in Brazil.
        conteudo.Append(codigoPaisEmitente) 'Codigo do Brasil
        conteudo.Append("|")
        conteudo.Append(nomePaisEmitente)
        conteudo.Append("|")
        conteudo.Append(foneDestinatario)
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoH() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("H")
        conteudo.Append("|")
        ' Starts at 1 for each note; see the reset before the item query.
        conteudo.Append(sequenciaAtualItem)
        conteudo.Append("|")
        conteudo.Append("")             'Informatico H01 Dados adicionais do produto
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoI() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("I")
        conteudo.Append("|")
        conteudo.Append(codigoPeca)
        conteudo.Append("|")
        conteudo.Append(codigoEanPeca)
        conteudo.Append("|")
        conteudo.Append(descricaoPeca)
        conteudo.Append("|")
        conteudo.Append(ncmPeca)
        conteudo.Append("|")
        conteudo.Append("") 'Informatico I05 OK OK An 2-7 Codigo Especificador da Substituicao Tributaria - CEST
        conteudo.Append("|")
        conteudo.Append(cfopNota)
        conteudo.Append("|")
        conteudo.Append("PC") 'Tipo unitario, peca, porque nao utilizamos esta relacao de unidades
        conteudo.Append("|")
        conteudo.Append(quantidadeComercialItemNota)
        conteudo.Append("|")
        conteudo.Append(valorUnitarioItemNota)
        conteudo.Append("|")
        conteudo.Append(valorTotalItemNota)
        conteudo.Append("|")
        ' The taxable EAN, unit, quantity and unit value repeat the commercial ones, so both sets
        ' always match.
        conteudo.Append(codigoEanPeca) 'EAN Tributavel
        conteudo.Append("|")
        conteudo.Append("PC")   'Tributavel PC, peca, porque nao utilizamos essa relacao de unidades
        conteudo.Append("|")
        conteudo.Append(quantidadeComercialItemNota)
        conteudo.Append("|")
        conteudo.Append(valorUnitarioItemNota)
        conteudo.Append("|")
        conteudo.Append("")
        conteudo.Append("|")
        conteudo.Append("")
        conteudo.Append("|")
        conteudo.Append("")
        conteudo.Append("|")
        conteudo.Append("")
        conteudo.Append("|")
        conteudo.Append("1") 'Indica se valor do item (vProd) entra no valor total da NF-e
        conteudo.Append("|")
        conteudo.Append("")
        conteudo.Append("|")
        conteudo.Append("")
        conteudo.Append("|")
        conteudo.Append("")
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    ''' <summary>
    ''' The per-item approximate tax is fixed at 0.00, the same as the approximate total in W02.
    ''' </summary>
    Private Function criarGrupoM() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("M")
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total aproximado dos tributos
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    ''' <summary>
    ''' This is a header-only line. Each of these group lines must be followed directly by its
    ''' subgroup lines, so keep the order used in the item loop.
    ''' </summary>
    Private Function criarGrupoN() As String
        Dim conteudo As New StringBuilder
        conteudo.Append("N")
        conteudo.Append("|")
        'Este grupo eh apenas o de totalizacao, por isso nao tem mais nenhum campo
        Return conteudo.ToString
    End Function

    Private Function criarGrupoN10d() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("N10d")
        conteudo.Append("|")
        conteudo.Append(origemMercadoria)
        conteudo.Append("|")
        conteudo.Append(csosnMercadoria)
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    ''' <summary>
    ''' Header-only line that opens the PIS subgroups Q05 and Q07.
    ''' </summary>
    Private Function criarGrupoQ() As String
        Dim conteudo As New StringBuilder
        conteudo.Append("Q")
        conteudo.Append("|")
        Return conteudo.ToString
    End Function

    Private Function criarGrupoQ05() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("Q05")
        conteudo.Append("|")
        conteudo.Append("99") 'PIS Outras operacoes
        conteudo.Append("|")
        conteudo.Append("0.00") 'PIS Valor
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoQ07() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("Q07")
        conteudo.Append("|")
        conteudo.Append("0.00") 'PIS Quantidade Vendida
        conteudo.Append("|")
        conteudo.Append("0.00") 'PIS Aliquota em Reais
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    ''' <summary>
    ''' Header-only line that opens the COFINS subgroups S05 and S07.
    ''' </summary>
    Private Function criarGrupoS() As String
        Dim conteudo As New StringBuilder
        conteudo.Append("S")
        conteudo.Append("|")
        Return conteudo.ToString
    End Function

    Private Function criarGrupoS05() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("S05")
        conteudo.Append("|")
        conteudo.Append("99") 'COFINS Outras operacoes
        conteudo.Append("|")
        conteudo.Append("0.00") 'COFINS Valor
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoS07() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("S07")
        conteudo.Append("|")
        conteudo.Append("0.00") 'COFINS Quantidade Total Vendida
        conteudo.Append("|")
        conteudo.Append("0.00") 'COFINS Aliquota em Reais
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    ''' <summary>
    ''' Header-only line that opens the totals subgroup W02.
    ''' </summary>
    Private Function criarGrupoW() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("W")
        conteudo.Append("|")
        Return conteudo.ToString
    End Function

    Private Function criarGrupoW02() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("W02")
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total de base de calculo de ICMS
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total de valor de ICMS
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total base de calculo ICMS substituicao tributaria
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total do valor do ICMS substituicao tributaria
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total do valor aproximado dos totais
        conteudo.Append("|")
        ' The products total and the note total both come from nvalor. They can only match while
        ' freight, insurance, discount, taxes and other expenses stay 0.00. If any of those
        ' becomes non-zero, valorFinalNota must change as well.
        conteudo.Append(valorProdutosNota) 'Total do valor do produto ou servico
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total valor do frete
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total do valor do seguro
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total de valor de desconto
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total do valor do Imposto de Importação
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total do valor do IPI
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total do valor do PIS
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total do valor da COFINS
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total de outras despesas acessorias
        conteudo.Append("|")
        conteudo.Append(valorFinalNota) 'Total do valor da nota
        conteudo.Append("|")
        conteudo.Append("0.00") 'Total dos tributos retidos
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoX() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("X")
        conteudo.Append("|")
        conteudo.Append("9") '9 - Sem Frete
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    Private Function criarGrupoZ() As String
        Dim conteudo As New StringBuilder

        conteudo.Append("Z")
        conteudo.Append("|")
        conteudo.Append(observacoesNota)
        conteudo.Append("|")
        conteudo.Append("") 'Informatico Informatico Z04 An 0-5000 obsCont Observacoes Complementares de interesse do Contribuinte
        conteudo.Append("|")

        Return conteudo.ToString
    End Function

    ''' <summary>
    ''' The emitter is always the establishment with ncodigo 1. The query expects one row. If there
    ''' is none, reading a field throws and the catch closes the reader.
    ''' </summary>
    Private Sub carregarVariaveisEmitente()
        Dim rs As Common.DbDataReader = Nothing
        Try
            rs = selecionarSQL("select estabelecimento.cim, estabelecimento.ccnae, estabelecimento.cendereco, estabelecimento.cbairro, estabelecimento.ccep, estabelecimento.cfone, estabelecimento.ccnpj, estabelecimento.crazaosocial, estabelecimento.cfantasia, estabelecimento.cie, estabelecimento.cnumero, cidade.cuf_ibge, cidade.cmunicipio_ibge, cidade.cnome, cidade.cuf from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo and estabelecimento.ncodigo = 1")
            rs.Read()

            cnpjEmitente = extrairNumeros(rs("ccnpj").ToString)
            inscricaoEstadualEmitente = extrairNumeros(rs("cie").ToString)
            razaoSocialEmitente = Trim(retiraacentos(rs("crazaosocial").ToString))
            fantasiaEmitente = Trim(retiraacentos(rs("cfantasia").ToString))
            codigoEstadoIbgeEmitente = Trim(rs("cuf_ibge").ToString)
            codigoCidadeIbgeEmitente = Trim(rs("cmunicipio_ibge").ToString)
            enderecoEmitente = Trim(retiraacentos(rs("cendereco").ToString))
            numeroEmitente = Trim(retiraacentos(rs("cnumero").ToString))
            bairroEmitente = Trim(retiraacentos(rs("cbairro").ToString))
            nomeCidadeEmitente = Trim(retiraacentos(rs("cnome").ToString))
            nomeEstadoEmitente = Trim(retiraacentos(rs("cuf").ToString))
            ' CEP and phone are cut after the digits are extracted. A longer CEP is cut to 8 and
            ' passes the length check below, so only shorter ones are rejected.
            cepEmitente = cortarTexto(extrairNumeros(rs("ccep").ToString), 8)
            foneEmitente = cortarTexto(extrairNumeros(rs("cfone").ToString), 14)
            inscricaoMunicipalEmitente = rs("cim").ToString
            cnaeEmitente = rs("ccnae").ToString
            codigoPaisEmitente = "1058"
            nomePaisEmitente = "Brasil"
            ' Closed before the checks, so each Throw below leaves no reader open.
            rs.Close()

            If Not validarCNPJ(cnpjEmitente) Then
                Throw New Exception("O CNPJ do estabelecimento não foi informado ou não é um CNPJ válido.")
            End If
            If inscricaoEstadualEmitente.Length = 0 Then
                Throw New Exception("A inscrição estadual do estabelecimento não é válida.")
            End If
            If razaoSocialEmitente.Length = 0 Then
                Throw New Exception("A razão social do estabelecimento não foi informada.")
            End If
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
            If Not rs Is Nothing Then
                rs.Close()
            End If
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Must run before any note is loaded, because the series check guards the access key length.
    ''' </summary>
    Private Sub carregarVariaveisConfiguracao()
        tipoAmbiente = config.tipoAmbiente
        serieNota = config.serieNFe
        fusoHorarioGMT = config.fusoHorarioGMT

        ' The series must be exactly 3 characters, for example "001". A series "1" is rejected,
        ' not padded.
        If serieNota.Length <> 3 Then
            Throw New Exception("A série da NFe não foi configurada ou não é uma série válida de 3 dígitos.")
        End If
    End Sub

    Private Sub carregarVariaveisNota()
        Dim registro As Common.DbDataReader = Nothing
        Try
            registro = selecionarSql("select devolucao_compra.ddata, devolucao_compra.cnumero, devolucao_compra.ccfop, devolucao_compra.nvalor, devolucao_compra.cobs from devolucao_compra where devolucao_compra.ncodigo = " & codigoDevolucaoCompra)
            registro.Read()
            dataEmissaoNota = registro("ddata").ToString
            numeroNota = Trim(registro("cnumero").ToString)
            cfopNota = registro("ccfop").ToString
            ' Both totals come from the same nvalor column; see group W02.
            valorProdutosNota = formatarNumero(registro("nvalor").ToString)
            valorFinalNota = formatarNumero(registro("nvalor").ToString)
            observacoesNota = retiraacentos(registro("cobs").ToString)
            registro.Close()

            ' An empty number, or one longer than 9 characters, is rejected because the number
            ' takes 9 positions in the access key. This check must stay before
            ' gerarChaveAcessoNFE.
            If numeroNota = "" OrElse numeroNota.Length > 9 Then
                Throw New Exception("O número da nota fiscal não é válido.")
            End If

            chaveAcesso = gerarChaveAcessoNFE()
            digitoVerificadorChaveAcesso = calcularModulo11(chaveAcesso)

        Catch ex As Exception
            If Not registro Is Nothing Then
                registro.Close()
            End If
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The recipient is the supplier of the purchase linked to the return, found through compra.
    ''' The query expects one row. If there is none, reading a field throws and the catch closes the
    ''' reader.
    ''' </summary>
    Private Sub carregarVariaveisDestinatario()
        Dim registro As Common.DbDataReader = Nothing
        Try
            registro = selecionarSql("select fornecedor.cfone, fornecedor.ccep, fornecedor.cbairro, fornecedor.cnumero, fornecedor.cendereco, fornecedor.ccnpj, fornecedor.crazao, fornecedor.cfantasia, fornecedor.cie, fornecedor.cemail, cidade.cmunicipio_ibge, cidade.cuf, cidade.cnome from cidade, fornecedor, compra, devolucao_compra where devolucao_compra.ncodigo = " & codigoDevolucaoCompra & " and cidade.ncodigo = fornecedor.ncidade and fornecedor.ncodigo = compra.nfornecedor and compra.ncodigo = devolucao_compra.ncompra")
            registro.Read()

            razaoSocialDestinatario = cortarTexto(retiraacentos(Trim(registro("crazao").ToString)), 60)
            emailDestinatario = cortarTexto(registro("cemail").ToString, 60)
            cnpjDestinatario = extrairNumeros(registro("ccnpj").ToString)
            enderecoDestinatario = cortarTexto(retiraacentos(Trim(registro("cendereco").ToString)), 60)
            numeroEnderecoDestinatario = retiraacentos(Trim(registro("cnumero").ToString))
            bairroDestinatario = retiraacentos(Trim(registro("cbairro").ToString))
            codigoCidadeIbgeDestinatario = Trim(registro("cmunicipio_ibge").ToString)
            nomeCidadeDestinatario = retiraacentos(Trim(registro("cnome").ToString))
            nomeEstadoDestinatario = retiraacentos(Trim(registro("cuf").ToString))
            cepDestinatario = cortarTexto(extrairNumeros(registro("ccep").ToString), 8)
            foneDestinatario = cortarTexto(extrairNumeros(registro("cfone").ToString), 14)

            inscricaoEstadualDestinatario = ""
            ' Only the exact text "ISENTO" counts as exempt: the IE stays empty and the indicator
            ' is 2. Any other value, including an empty one, keeps its digits cut to 14 and sets
            ' the indicator to 1.
            If registro("cie").ToString <> "ISENTO" Then
                inscricaoEstadualDestinatario = cortarTexto(extrairNumeros(registro("cie").ToString), 14)
                indicadorInscricaoEstadual = "1"
            Else
                indicadorInscricaoEstadual = "2"
            End If
            registro.Close()

            If razaoSocialDestinatario.Length = 0 Then
                Throw New Exception("A razão social do fornecedor não foi informado.")
            End If
            If Not validarCNPJ(cnpjDestinatario) Then
                Throw New Exception("O CNPJ do fornecedor não foi informado ou não é válido.")
            End If
            If enderecoDestinatario.Length = 0 Then
                Throw New Exception("O endereço do fornecedor não foi informado.")
            End If
            If numeroEnderecoDestinatario.Length = 0 Then
                Throw New Exception("O número do endereço do fornecedor não foi informado.")
            End If
            If bairroDestinatario.Length = 0 Then
                Throw New Exception("O bairro do fornecedor não foi informado.")
            End If
            If codigoCidadeIbgeDestinatario.Length <> 7 Then
                Throw New Exception("O código do IBGE para a cidade do fornecedor não foi informado ou não é um código válido de 7 dígitos.")
            End If

        Catch ex As Exception
            If Not registro Is Nothing Then
                registro.Close()
            End If
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads one returned item, going from item_da_compra through the piece, product, brand and
    ''' subgroup. All joins are inner, so an item missing any of them returns no row and reading a
    ''' field throws.
    ''' </summary>
    Private Sub carregarVariaveisItemNota()
        Dim registro As Common.DbDataReader = Nothing
        Try
            registro = selecionarSql("select peca_devolucao_compra.nqtde, peca_devolucao_compra.nunitario, peca_devolucao_compra.ntotal, peca.cidentificacao, peca.ncodigo, peca.ccor, peca.ctamanho, produto.norigem_mercadoria, produto.ncsosn, produto.cncm, produto.cusar_ean_peca, produto.cmodelo, subgrupo.cdescricao as descsub, marca.cnome as nomemarca from peca_devolucao_compra, item_da_compra, peca, produto, marca, subgrupo, grupo where peca_devolucao_compra.ncodigo = " & codigoPecaDevolucaoCompra & " and peca_devolucao_compra.nitem_da_compra = item_da_compra.ncodigo and item_da_compra.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and subgrupo.ngrupo = grupo.ncodigo")
            registro.Read()
            codigoPeca = registro("ncodigo").ToString
            ' Six parts are joined by " \ ", accents are removed, then the text is cut to 120
            ' characters. The error messages below use this text to name the item.
            descricaoPeca = cortarTexto(retiraacentos(registro("cidentificacao").ToString & " \ " & registro("descsub").ToString & " \ " & registro("nomemarca").ToString & " \ " & registro("cmodelo").ToString & " \ " & registro("ccor").ToString & " \ " & registro("ctamanho").ToString), 120)
            ncmPeca = registro("cncm").ToString
            origemMercadoria = registro("norigem_mercadoria").ToString
            csosnMercadoria = registro("ncsosn").ToString
            quantidadeComercialItemNota = formatarNumero(registro("nqtde").ToString)
            valorUnitarioItemNota = formatarNumero(registro("nunitario").ToString)
            valorTotalItemNota = formatarNumero(registro("ntotal").ToString)
            ' Only the exact text "Sim" makes cidentificacao the EAN. Any other value leaves both
            ' EAN fields empty.
            If registro("cusar_ean_peca").ToString = "Sim" Then
                codigoEanPeca = registro("cidentificacao").ToString
            Else
                codigoEanPeca = ""
            End If
            registro.Close()

            If ncmPeca.Length = 0 Then
                Throw New Exception("O código NCM da peça (" & descricaoPeca & ") não foi informado.")
            End If
            ' A stored CSOSN of 1 is treated as not informed and stops the export.
            If csosnMercadoria = "1" Then
                Throw New Exception("A CSOSN da peça (" & descricaoPeca & ")  não foi informada.")
            End If

        Catch ex As Exception
            If Not registro Is Nothing Then
                registro.Close()
            End If
            Throw ex
        End Try
    End Sub

End Module
