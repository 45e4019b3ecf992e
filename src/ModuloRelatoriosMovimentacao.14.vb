' Builds three printable HTML documents and passes each to mostrarRelatorio in portrait mode: a
' payment booklet with four stubs per page, promissory notes for a list of receivable accounts,
' and a single promissory note for the unpaid accounts of one sale. Each routine first reads the
' establishment's data with one query. It then writes a head with inline CSS, and the first two
' routines also add the stylesheet returned by getEstilo. Next it runs one query per item and
' appends one table per item to a StringBuilder. One reader variable, comando, is reused by every
' query, so each reader is closed before the next selecionarSQL result is assigned. The Catch
' closes whatever reader comando still holds. The existeDados flag tells mostrarRelatorio whether
' any item was written, and on an exception mostrarErro is called instead of showing a report.
Imports System.Data.Common
Imports System.Text

Partial Public Module ModuloRelatoriosMovimentacao

    'gera o carnê e reporta para tela
    Public Sub gerarCarneModeloDois(ByVal codigoContas As IList)

        'cria a variável de comando utilizada pelo módulo
        Dim comando As DbDataReader

        'cria uma instância do construtor de strings
        Dim codigoHtml As New StringBuilder

        'inicializa as variáveis
        comando = Nothing

        ' Everything from the first query to the display call sits in this Try, so an exception at
        ' any step means mostrarErro is called and no report is shown.
        Try
            'contador de carnês da página
            Dim contador As Integer
            ' These strings hold the values printed in one stub; the company pair is filled once,
            ' and the rest are overwritten on each loop pass.
            Dim empresaFantasia As String
            Dim empresaFone As String
            Dim clienteDataVencimento As String
            Dim contaRNumero As String
            Dim contaRValorTotal As String
            Dim contaRParcela As String
            Dim clienteCodigo As String
            Dim clienteFantasia As String
            Dim clienteDataEmissao As String
            Dim notaEmpresaCodigo As String

            ' existeDados stays False when codigoContas is empty, and that value is what
            ' mostrarRelatorio receives with the finished HTML.
            Dim existeDados As Boolean = False
            Dim valorJuros As Double = 0

            ' contador counts the stubs written since the last page spacer; it is reset to zero
            ' after the fourth stub.
            contador = 0


            ' Company name and phone are read once here and repeated on every stub, so they do not
            ' have to be queried per account.
            comando = selecionarSQL("select estabelecimento.cfantasia, estabelecimento.cfone from estabelecimento")
            ' Only the first row is used; if the establishment table has no row, reading Item on
            ' the reader raises an exception, which lands in the Catch.
            comando.Read()
            empresaFantasia = comando.Item("cfantasia").ToString
            empresaFone = comando.Item("cfone").ToString
            ' Closed before the loop assigns a new reader to the same variable.
            comando.Close()


            'define o corpo do código Html
            codigoHtml.AppendLine("<html>")

            'abre o header
            codigoHtml.AppendLine(vbTab & "<head>")

            'define o título da página
            codigoHtml.AppendLine(vbTab & vbTab & "<title>Carnê de pagamento</title>")

            'define o meta
            codigoHtml.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")

            'cria o estilo para a pagina
            codigoHtml.AppendLine(vbTab & vbTab & "<style>")

            'cria o estilo para as tabelas
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & "table{")
            ' The base table rule gives every table a white 1px border, so the outer frame does
            ' not show on white paper while the .dados cells draw their own black borders.
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-width: 1px;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-style: solid;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-color: white;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & "}")

            'cria o estilo da tabela de dados
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & ".dados{")
            ' Cells with class dados get 8pt Arial and a black 1px frame; cells that add
            ' style='border: none' override the frame and act as invisible spacers.
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-family: Arial;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-size: 8pt;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-style: solid;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-color: black;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-width: 1px;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & "}")

            'cria o estilo para os titulos
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & ".titulo{")
            ' titulo sets labels flush left and texto sets values flush right, each with 1mm
            ' padding, so every box shows a label above a right-aligned value.
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "text-align: left;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "padding-left: 1mm;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & "}")

            'cria o estilo para os textos
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & ".texto{")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "text-align: right;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "padding-right: 1mm;")
            codigoHtml.AppendLine(vbTab & vbTab & vbTab & "}")

            'termina o estilo inicial
            codigoHtml.AppendLine(vbTab & vbTab & "</style>")

            ' Appended after the inline style block, so for selectors of equal weight its rules
            ' take precedence; the espacamentoPagina and espacamentoCarne classes used after each
            ' stub get no rule from the inline block.
            codigoHtml.AppendLine(getEstilo("carne2.css"))

            'termina o cabeçalho
            codigoHtml.AppendLine(vbTab & "</head>")


            'monta o html para cada uma das contas
            For ni = 0 To codigoContas.Count - 1

                'indica que existem dados para o relatório
                existeDados = True

                'adciona um item no contador
                contador = contador + 1

                'pega os dados da conta
                comando = selecionarSQL("select conta_receber.dvencimento, conta_receber.cnumero, conta_receber.nvalor_atual, conta_receber.cparcela, cliente.npercentual_juros, cliente.ncodigo, cliente.cfantasia, conta_receber.demissao  from conta_receber, cliente where conta_receber.ncodigo = " & CLng(codigoContas.Item(ni)).ToString & " and conta_receber.ncliente = cliente.ncodigo")
                ' CLng on the list item means a non-numeric entry raises an exception before the
                ' query runs; the join on conta_receber.ncliente brings the customer's fantasy
                ' name and interest percentage into the same row.
                comando.Read()
                ' Dates pass through ToString and then formatarData, so a null column reaches
                ' formatarData as an empty string.
                clienteDataVencimento = formatarData(comando.Item("dvencimento").ToString)
                contaRNumero = comando.Item("cnumero").ToString()
                ' FormatCurrency formats the raw nvalor_atual with the current culture's currency
                ' settings; the same raw value is read again below for the interest.
                contaRValorTotal = FormatCurrency(comando.Item("nvalor_atual"))
                contaRParcela = comando.Item("cparcela").ToString()
                ' clienteCodigo is the customer code from cliente.ncodigo, printed inside the
                ' customer box.
                clienteCodigo = comando.Item("ncodigo").ToString
                clienteFantasia = comando.Item("cfantasia").ToString
                ' The emission date appears only once per stub, in the DATA DO CONTRATO box.
                clienteDataEmissao = formatarData(comando.Item("demissao").ToString)

                'calcula o valor dos juros
                valorJuros = CDbl(comando.Item("nvalor_atual")) * CDbl(comando.Item("npercentual_juros")) / 100

                'código inicial da nota
                notaEmpresaCodigo = "Após " & config.nqtde_dias_carencia & " de carência será cobrado " & FormatCurrency(valorJuros, 2) & " de juros por dia"
                ' The reader is closed only after the interest note is built, because valorJuros
                ' reads nvalor_atual and npercentual_juros from it. For example, a value of 150
                ' and a percentage of 2 give 150 * 2 / 100 = 3, which is formatted as currency
                ' with two decimals inside the note text.
                comando.Close()

                'se o texto estiver vazio utilizamos um texto padrão
                If contaRNumero.Trim = "" Then
                    ' A blank contract number is replaced with espacoHTML; a blank parcel gets the
                    ' same treatment below, while the other fields are printed as read.
                    contaRNumero = espacoHTML
                End If

                'caso o numero da parcela esteja em branco adicionamos um espaço
                If contaRParcela.Trim = "" Then
                    contaRParcela = espacoHTML
                End If

                'adiciona o html do corpo
                codigoHtml.AppendLine(vbTab & "<body>")

                'adiciona a tabela inicial
                codigoHtml.AppendLine(vbTab & vbTab & "<table align='center'>")
                ' Each stub is a six-column table: a 48mm left column, a 13mm gap, 59mm and 28mm
                ' company columns, a 0.1mm spacer and a 37mm right column. The left and right
                ' columns repeat the due date, contract number, value, parcel and total paid.
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                ' The first row carries the customer's fantasy name above the left column, and the
                ' company name and phone above the middle columns, all uppercased with StrConv
                ' except the phone.
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados' style='width: 48mm; border: none; padding-left: 0'>" & StrConv(clienteFantasia, vbUpperCase) & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 13mm; border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados' style='width: 59mm; font-size: 16pt; font-weight: bold; font-style: italic; border: none;'>" & StrConv(empresaFantasia, vbUpperCase) & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados' style='width: 28mm; font-style: italic; border: none;'>Fone " & empresaFone & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 0.1mm; border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 37mm; border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>VENCIMENTO</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & clienteDataVencimento & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                ' This box spans both company columns across two rows, so the next row writes only
                ' four cells: left box, gap, spacer and right box.
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td rowspan='2' colspan='2' class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>CLIENTE CÓDIGO</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & clienteCodigo & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & clienteFantasia & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                ' The right-hand column repeats the due date and contract number on a grey
                ' background.
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados' style='background-color: rgb(192,192,192);'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>VENCIMENTO</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & clienteDataVencimento & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>CONTRATO N°.</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & contaRNumero & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados' style='background-color: rgb(192,192,192);'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>CONTRATO N°.</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & contaRNumero & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                ' This row is fixed at 10mm and is the only row with all six cells: value, gap,
                ' contract date, contract number, spacer and the right-hand value.
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>VALOR</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & contaRValorTotal & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>DATA DO CONTRATO</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & clienteDataEmissao & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>CONTRATO N°.</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & contaRNumero & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados' style='background-color: rgb(192,192,192);'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>VALOR</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & contaRValorTotal & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>N°.PRESTAÇÃO</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & contaRParcela & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                ' The interest note spans the two company columns across this row and the TOTAL
                ' PAGO row, which is why the following row again writes only four cells.
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' rowspan='2' class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & notaEmpresaCodigo & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>N°. PRESTAÇÃO</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>" & contaRParcela & "</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>TOTAL PAGO</div>")
                ' TOTAL PAGO is always printed blank. The &nbsp; keeps the value line at its
                ' normal height.
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>&nbsp;</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='border: none;'></td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='dados'>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='titulo'>TOTAL PAGO</div>")
                ' The right-hand copy of TOTAL PAGO is blank as well.
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<div class='texto'>&nbsp;</div>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                codigoHtml.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                ' After each stub, a page spacer is written when contador reaches 4, and a stub
                ' spacer otherwise. With six accounts, stubs 1 to 3 get espacamentoCarne, stub 4
                ' gets espacamentoPagina and resets contador, and stubs 5 and 6 get
                ' espacamentoCarne, so the last stub is also followed by a spacer.
                codigoHtml.AppendLine(vbTab & vbTab & "</table>")


                'analisa o contador e testa se o espaçamento da página deve ser utilizado
                If contador = 4 Then
                    'zera o contador
                    contador = 0

                    'adiciona uma página
                    codigoHtml.AppendLine(vbTab & vbTab & "<div class='espacamentoPagina'></div>")

                Else
                    'adiciona a div de espaçamento
                    codigoHtml.AppendLine(vbTab & vbTab & "<div class='espacamentoCarne'></div>")

                End If

            Next

            'finaliza o corpo do código Html
            codigoHtml.AppendLine(vbTab & "</body>")

            'finaliza o código Html
            codigoHtml.AppendLine("</html>")

            'mostra o relatório com o código html
            mostrarRelatorio(codigoHtml.ToString, existeDados, "retrato")

        Catch ex As Exception
            'caso tenha ocorrido algum erro mostramos para o usuário
            mostrarErro(ex)

            'caso o comando tenha sido instanciado fechamos sua conexão
            If comando IsNot Nothing Then
                ' comando holds the last reader assigned, which may already be closed if the
                ' failure came after the loop, for example inside mostrarRelatorio.
                comando.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Writes one promissory note per receivable account id in codigoContas, three notes per page,
    ''' with a spacer between notes and none after the last one. A single body element wraps all the
    ''' notes.
    ''' </summary>
    Public Sub gerarNotaPromissoria(ByVal codigoContas As IList)

        'variável de comando
        Dim comando As DbDataReader
        ' Set to Nothing before the Try so the Catch can test whether any reader was ever
        ' assigned.
        comando = Nothing

        Try
            'define as variáveis utilizadas pela rotina
            Dim contaRC As String
            ' The names map to query columns as follows. contaRC is cnumero, contaRE is demissao,
            ' contaRP is cparcela, contaRV is dvencimento and contaRT is the formatted
            ' nvalor_atual. clienteC is the city name, clienteE is the customer code, clienteF is
            ' the fantasy name and clienteEN is the address with its number.
            Dim contaRE As String
            Dim contaRP As String
            Dim contaRV As String
            Dim contaRT As String
            Dim clienteC As String
            Dim clienteE As String
            Dim clienteF As String
            Dim clienteCNPJ As String
            Dim clienteEN As String
            Dim clienteUF As String
            Dim extenso As String
            Dim extensoData As String
            ' empresaN, empresaC, empresaCi and empresaUF are filled once from the establishment
            ' and used as payee, CNPJ and place of payment in every note.
            Dim empresaN As String
            Dim empresaC As String
            Dim empresaCi As String
            Dim empresaUF As String
            Dim existeDados As Boolean = False
            ' contador counts the notes written since the last page spacer and is reset after the
            ' third note.
            Dim contador As Integer = 0

            'pega os dados da empresa
            comando = selecionarSQL("select estabelecimento.crazaosocial, estabelecimento.ccnpj, cidade.cnome, cidade.cuf from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo")
            comando.Read()
            ' The legal name is uppercased because it is printed as the payee inside the note's
            ' sentence.
            empresaN = StrConv(comando.Item("crazaosocial").ToString, VbStrConv.Uppercase)
            empresaC = comando.Item("ccnpj").ToString
            empresaCi = comando.Item("cnome").ToString
            empresaUF = comando.Item("cuf").ToString
            comando.Close()

            'cria um construtor de string para a tabela
            Dim html As New StringBuilder


            ' An empty line is written before the html tag.
            html.AppendLine("")
            html.AppendLine("<html>")
            html.AppendLine(vbTab & "<head>")
            html.AppendLine(vbTab & vbTab & "<title>Notas promissórias</title>")
            ' Inline CSS frames each note table in black and sets every cell to 10pt Arial with
            ' 2mm left padding.
            html.AppendLine(vbTab & vbTab & "<style type='text/css'>")
            html.AppendLine(vbTab & vbTab & vbTab & "table{")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-style: solid;")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-width: 1px;")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-color: black;")
            html.AppendLine(vbTab & vbTab & vbTab & "}")

            html.AppendLine(vbTab & vbTab & vbTab & "td{")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-family: Arial;")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-size: 10pt;")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "padding-left: 2mm;")
            html.AppendLine(vbTab & vbTab & vbTab & "}")
            html.AppendLine(vbTab & vbTab & "</style>")


            ' The promissoria.css stylesheet follows the inline rules, so it can override them;
            ' the page and note spacing classes used between notes get no rule from the inline
            ' block.
            html.AppendLine(getEstilo("promissoria.css"))

            html.AppendLine(vbTab & "</head>")
            ' The body is opened once here, before the loop, and closed once after it.
            html.AppendLine(vbTab & "<body>")

            'analisa cada conta da nota promissória
            For ni = 0 To codigoContas.Count - 1

                'incrementa o contador
                contador = contador + 1

                'a conta existe e os dados podem ser mostrados
                existeDados = True

                'pega os dados que serão utilizados
                comando = selecionarSQL("select conta_receber.cnumero, conta_receber.demissao, conta_receber.cparcela, conta_receber.dvencimento, conta_receber.nvalor_atual, cidade.cnome, cliente.ncodigo, cliente.cfantasia, cliente.ccnpj, cliente.cendereco, cidade.cuf, cliente.cnumero as numerocliente from cidade, cliente, conta_receber where conta_receber.ncodigo = " & CLng(codigoContas.Item(ni)).ToString & " and cidade.ncodigo = cliente.ncidade and cliente.ncodigo = conta_receber.ncliente")
                ' The query aliases cliente.cnumero as numerocliente so that it does not collide
                ' with conta_receber.cnumero, which is read below as cnumero. CLng on the list
                ' item raises an exception for a non-numeric id.
                comando.Read()
                contaRC = comando.Item("cnumero").ToString
                contaRE = formatarData(comando.Item("demissao").ToString)
                contaRP = comando.Item("cparcela").ToString
                contaRV = formatarData(comando.Item("dvencimento").ToString)
                contaRT = FormatCurrency(comando.Item("nvalor_atual"))
                clienteC = comando.Item("cnome").ToString
                clienteE = comando.Item("ncodigo").ToString
                clienteF = comando.Item("cfantasia").ToString
                clienteCNPJ = comando.Item("ccnpj").ToString
                ' Street and number are joined with one space, for example an address and "120"
                ' become the address followed by " 120"; an empty number leaves a trailing space.
                clienteEN = comando.Item("cendereco").ToString & " " & comando.Item("numerocliente").ToString
                ' The amount in words and the due date in words are built next from the still-open
                ' reader and lowercased so they read correctly in the middle of the note's
                ' sentence; the reader is closed only after that.
                clienteUF = comando.Item("cuf").ToString

                'aqui descobre o valor por extenso
                extenso = StrConv(ModuloExtenso.extenso(comando.Item("nvalor_atual"), "Reais", "Real"), VbStrConv.Lowercase)

                'monta a data por extenso da data
                extensoData = StrConv(transformarDataParaExtenso(comando.Item("dvencimento")), VbStrConv.Lowercase)

                'limpa o comando
                comando.Close()

                'monta o resto da primeira nota
                html.AppendLine(vbTab & vbTab & "<table style='width: 170mm' align='center'>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' style='font-size: 14pt; text-align: center;'>NOTA PROMISSÓRIA</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                ' The number is the contract number and the parcel joined with " - ", so cnumero
                ' 1050 with parcel 3 prints as 1050 - 3.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 20%'><b>N°</b> " & contaRC & " - " & contaRP & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 52%'>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 28%; text-align: right;'>Vencimento em " & contaRV & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                ' The formatted amount is printed alone, right-aligned in 14pt, above the sentence
                ' that repeats it in words.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='font-size: 14pt; text-align: right;'>" & contaRT & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' style='text-align: justify;'>")
                ' The sentence puts the due date in words after "Aos", the uppercased company
                ' legal name and CNPJ as payee, the amount in words, and the company's city and
                ' state as the place of payment.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "Aos " & extensoData & " pagarei por esta única via de NOTA PROMISSÓRIA a " & empresaN & ",   CNPJ n. " & empresaC & " ou a sua ordem, a quantia de " & extenso & " em moeda corrente deste país, pagavel em " & empresaCi & " - " & empresaUF & ".")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Código:</td>")
                ' The Código line shows clienteE, which holds cliente.ncodigo.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteE & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Emitente:</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteF & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>CNPJ/CPF:</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteCNPJ & "</td>")
                ' The signature cell spans four rows, so it sits beside the CNPJ/CPF, Endereço,
                ' Cidade and Emissão lines.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td rowspan='4' style='text-align: center;'>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & " _______________________________________ ")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & " <br>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & vbTab & "Assinatura")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Endereço:</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteEN & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td></td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Cidade:</td>")
                ' Customer city and state are printed as "city / UF".
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteC & " / " & clienteUF & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td></td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Emissão:</td>")
                ' Emissão shows the account's own emission date, unlike the per-sale note, which
                ' prints the current date.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & contaRE & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td></td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & "</table>")

                'adiciona o espaçamento
                If ni <> codigoContas.Count - 1 Then
                    ' Spacers go only between notes. With seven notes, notes 1 and 2 get
                    ' espacamentoPromissoria, note 3 gets espacamentoPagina and resets contador,
                    ' notes 4 and 5 get espacamentoPromissoria, note 6 gets a page spacer, and
                    ' note 7 gets nothing.
                    If contador = 3 Then
                        'zera o contador
                        contador = 0

                        html.AppendLine(vbTab & vbTab & "<div class='espacamentoPagina'></div>")
                    Else
                        html.AppendLine(vbTab & vbTab & "<div class='espacamentoPromissoria'></div>")
                    End If
                End If

            Next

            'termina o corpo
            html.AppendLine(vbTab & "</body>")


            'termina o html
            html.AppendLine("</html>")

            'mostra o relatório
            mostrarRelatorio(html.ToString, existeDados, "retrato")

        Catch ex As Exception
            'mostra o erro
            mostrarErro(ex)

            'caso o objeto exista fechamos sua conexão
            If comando IsNot Nothing Then
                ' Closes the reader that was open when the exception was raised; if the failure
                ' came after the loop, comando refers to a reader that was already closed.
                comando.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Writes one promissory note for a sale, built from the unpaid receivable accounts of that
    ''' sale grouped into a single total. CLng on codigoVenda raises an exception for non-numeric
    ''' text, and that exception lands in the Catch.
    ''' </summary>
    Public Sub gerarNotaPromissoriaTotalVenda(ByVal codigoVenda As String)

        'variável de comando
        Dim comando As DbDataReader
        ' Set to Nothing before the Try so the Catch can tell whether a reader was ever assigned.
        comando = Nothing

        Try
            'define as variáveis utilizadas pela rotina
            Dim contaRC As String
            Dim contaRE As String
            Dim contaRT As String
            Dim clienteC As String
            Dim clienteE As String
            Dim clienteF As String
            Dim clienteCNPJ As String
            Dim clienteEN As String
            Dim clienteUF As String
            Dim extenso As String
            Dim extensoData As String
            Dim empresaN As String
            Dim empresaC As String
            Dim empresaCi As String
            Dim empresaUF As String
            Dim existeDados As Boolean = False

            'pega os dados da empresa
            comando = selecionarSQL("select estabelecimento.crazaosocial, estabelecimento.ccnpj, cidade.cnome, cidade.cuf from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo")
            comando.Read()
            empresaN = StrConv(comando.Item("crazaosocial").ToString, VbStrConv.Uppercase)
            empresaC = comando.Item("ccnpj").ToString
            empresaCi = comando.Item("cnome").ToString
            empresaUF = comando.Item("cuf").ToString
            comando.Close()

            'cria um construtor de string para a tabela
            Dim html As New StringBuilder


            ' The head carries only the inline CSS, with no getEstilo stylesheet.
            html.AppendLine("")
            html.AppendLine("<html>")
            html.AppendLine(vbTab & "<head>")
            html.AppendLine(vbTab & vbTab & "<title>Notas promissórias</title>")
            html.AppendLine(vbTab & vbTab & "<style type='text/css'>")
            html.AppendLine(vbTab & vbTab & vbTab & "table{")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-style: solid;")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-width: 1px;")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-color: black;")
            html.AppendLine(vbTab & vbTab & vbTab & "}")

            html.AppendLine(vbTab & vbTab & vbTab & "td{")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-family: Arial;")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-size: 10pt;")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "padding-left: 2mm;")
            html.AppendLine(vbTab & vbTab & vbTab & "}")
            html.AppendLine(vbTab & vbTab & "</style>")

            ' The body is opened before the query, so the page still gets an empty body when no
            ' unpaid account is found.
            html.AppendLine(vbTab & "</head>")
            html.AppendLine(vbTab & "<body>")

            'pega os dados que serão utilizados
            comando = selecionarSQL("select conta_receber.cnumero, max(conta_receber.dvencimento) as dvencimento, sum(conta_receber.nvalor_atual) as nvalor_atual, cidade.cnome, cliente.ncodigo, cliente.cfantasia, cliente.ccnpj, cliente.cendereco, cliente.cnumero as numerocliente, cidade.cuf from cidade, cliente, conta_receber where conta_receber.nvenda = " & CLng(codigoVenda).ToString & " and conta_receber.npago = 0 and cidade.ncodigo = cliente.ncidade and cliente.ncodigo = conta_receber.ncliente group by conta_receber.cnumero, cidade.cnome, cliente.ncodigo, cliente.cfantasia, cliente.ccnpj, cliente.cendereco, cliente.cnumero, cidade.cuf")

            ' The query keeps accounts with npago = 0 and groups them by contract number and
            ' customer data, summing nvalor_atual and taking the latest dvencimento. For example,
            ' unpaid accounts of 100, 100 and 50 with the same cnumero become one row with 250 and
            ' the last of the three due dates. Only the first group is read, and when no row comes
            ' back existeDados stays False.
            If comando.Read Then

                'define os dados da conta
                existeDados = True
                contaRC = comando.Item("cnumero").ToString
                ' The max(dvencimento) column is aliased back to dvencimento, so the same column
                ' name serves both this date and the date in words below.
                contaRE = formatarData(comando.Item("dvencimento").ToString)
                ' nvalor_atual here is the grouped sum, so both the figure and the amount in words
                ' cover all the unpaid accounts of the group.
                contaRT = FormatCurrency(comando.Item("nvalor_atual"))
                clienteC = comando.Item("cnome").ToString
                clienteE = comando.Item("ncodigo").ToString
                clienteF = comando.Item("cfantasia").ToString
                clienteCNPJ = comando.Item("ccnpj").ToString
                clienteEN = comando.Item("cendereco").ToString & " " & comando.Item("numerocliente").ToString
                clienteUF = comando.Item("cuf").ToString

                'aqui descobre o valor por extenso
                extenso = StrConv(ModuloExtenso.extenso(comando.Item("nvalor_atual"), "Reais", "Real"), VbStrConv.Lowercase)

                'monta a data por extenso da data
                extensoData = StrConv(transformarDataParaExtenso(comando.Item("dvencimento")), VbStrConv.Lowercase)

                'monta a tabela
                html.AppendLine(vbTab & vbTab & "<table style='width: 170mm' align='center'>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' style='font-size: 14pt; text-align: center;'>NOTA PROMISSÓRIA</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                ' Only the contract number is shown, because the total covers several parcels.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 20%'><b>N°</b> " & contaRC & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 52%'>&nbsp;</td>")
                ' The due date printed here is the latest due date among the summed accounts.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 28%; text-align: right;'>Vencimento em " & contaRE & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='font-size: 14pt; text-align: right;'>" & contaRT & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' style='text-align: justify;'>")
                ' Same sentence as the per-account note; its date in words comes from the latest
                ' due date and its amount from the summed value.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "Aos " & extensoData & " pagarei por esta única via de NOTA PROMISSÓRIA a " & empresaN & ",   CNPJ n. " & empresaC & " ou a sua ordem, a quantia de " & extenso & " em moeda corrente deste país, pagavel em " & empresaCi & " - " & empresaUF & ".")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Código:</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteE & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Emitente:</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteF & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>CNPJ/CPF:</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteCNPJ & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td rowspan='4' style='text-align: center;'>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & " _______________________________________ ")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & " <br>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & vbTab & "Assinatura")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Endereço:</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteEN & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td></td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Cidade:</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & clienteC & " / " & clienteUF & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td></td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>Emissão:</td>")
                ' Emissão is the current date from dataAtual, since the grouped query reads no
                ' emission date.
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & dataAtual() & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td></td>")
                html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                html.AppendLine(vbTab & vbTab & "</table>")
                ' Two line breaks follow the single note in place of the spacer divs used by the
                ' other routines.
                html.AppendLine(vbTab & vbTab & "<br>")
                html.AppendLine(vbTab & vbTab & "<br>")

            End If

            ' Closed whether or not a row was found, before the document is finished and shown.
            comando.Close()

            'termina o corpo
            html.AppendLine(vbTab & "</body>")

            'termina o html
            html.AppendLine("</html>")

            'mostra o relatório
            mostrarRelatorio(html.ToString, existeDados, "retrato")

        Catch ex As Exception
            'mostra o erro
            mostrarErro(ex)

            'caso o objeto exista fechamos sua conexão
            If comando IsNot Nothing Then
                ' If the exception came after the Close above, comando refers to a reader that was
                ' already closed.
                comando.Close()
            End If
        End Try

    End Sub

End Module
