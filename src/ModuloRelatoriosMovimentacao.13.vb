' Builds three printable HTML documents about receivables: a collection letter filled in from a
' template file, a sender/recipient address label, and a payment booklet with one block per
' receivable. Each routine queries the database through selecionarSQL and reads the establishment
' row joined to its city for header data. It then builds markup in a StringBuilder and either
' hands it to mostrarRelatorio or writes it to a file and opens it. Every reader is closed before
' the next query, because one DataReader variable is reused for each statement. On any exception
' the routine calls mostrarErro and closes whatever reader is still assigned. The variable ni,
' declared outside these methods, is shared: the letter stores a row count in it and the booklet
' uses it as its loop index.
Imports System.Data.Common
Imports System.IO
Partial Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Shows a collection letter for one client that lists the due dates of every unpaid receivable
    ''' due on or before dataAtual. It returns True only when such receivables exist and the letter
    ''' was passed to mostrarRelatorio. A client with no such entries yields False and shows
    ''' nothing, and any exception yields False after mostrarErro. codigoCliente must convert with
    ''' CLng, otherwise the conversion throws inside the Try and the method returns False.
    ''' </summary>
    Public Function relatorioCartaCobrancaPrimeiroModelo(ByVal codigoCliente As String) As Boolean
        Dim localData, enderecoEstabelecimento, telefoneEstabelecimento As String
        ' Reused for every query and starts as Nothing, so the Catch block can tell whether any
        ' reader was ever opened.
        Dim DataReader As DbDataReader = Nothing
        Dim stringBuilder As New System.Text.StringBuilder
        Dim SR As StreamReader
        ' The template folder is built from the process working directory, so finding the template
        ' depends on what that directory is when the method runs.
        Dim documentos As String = Environment.CurrentDirectory & "\relatorio\"

        Try
            Dim sucesso As Boolean = False
            Dim documento As String = ""
            Dim nomeUsuario As String = ""

            ' Counts this client's receivables with dvencimento on or before the converted current
            ' date and npago equal to zero, and that count decides whether a letter is produced.
            ' Read() is called without checking its result, relying on an aggregate query always
            ' returning one row.
            DataReader = selecionarSQL("select count(*) from conta_receber where ncliente = " & CLng(codigoCliente) & " and dvencimento <='" & CvDataFB(dataAtual) & "' and npago = 0")
            DataReader.Read()

            ' The aggregate is read by the column name count. It is stored in the shared ni rather
            ' than a local, so any other routine that uses ni overwrites it.
            ni = CType(DataReader("count"), Integer)
            DataReader.Close()

            ' A count of zero skips the whole letter and leaves sucesso False, which is what the
            ' method then returns.
            If (ni > 0) Then

                ' Uses the same filter as the count, joined to cliente for the client's trade
                ' name. Each returned row contributes one due date to the list.
                DataReader = selecionarSQL("select cliente.cfantasia, dvencimento from cliente, conta_receber where ncliente = " & CLng(codigoCliente) & " and dvencimento <='" & CvDataFB(dataAtual) & "' and npago = 0 and cliente.ncodigo = conta_receber.ncliente")
                While (DataReader.Read)
                    ' Each formatted date is prefixed with a comma and a space, so two rows build
                    ' ", d1, d2" before the leading separator is removed below.
                    documento &= ", " & formatarData(DataReader("dvencimento").ToString)
                    ' Every row belongs to the same client because ncliente is fixed in the
                    ' filter, so keeping the last cfantasia still gives that client's name.
                    nomeUsuario = DataReader("cfantasia").ToString
                End While

                ' Mid starting at position 3 drops the leading ", ", turning ", d1, d2" into "d1,
                ' d2". The length argument is larger than what remains, and Mid then simply
                ' returns the rest of the string. If the join returned no rows, documento is empty
                ' and Mid returns an empty string.
                documento = Mid(documento, 3, documento.Length)

                DataReader.Close()

                ' Only the first establishment row is read. If the query returns no row, the field
                ' reads below throw and the method ends in the Catch returning False.
                DataReader = selecionarSQL("select * from estabelecimento,cidade where ncidade = cidade.ncodigo")
                DataReader.Read()

                ' The letter-head address is the trimmed street, the number, the trimmed district
                ' and the trimmed phone, shaped as "street number - district - Fone phone".
                enderecoEstabelecimento = Trim(DataReader("cendereco").ToString) & " " & DataReader("cnumero").ToString & " - " & Trim(DataReader("cbairro").ToString) & " - Fone " & Trim(DataReader("cfone").ToString)

                ' The place-and-date line takes the day and year from the system clock and the
                ' month name from formatarData applied to dataAtual with the MMMM pattern. StrConv
                ' then upper-cases the whole string, city name included.
                localData = StrConv(DataReader("cnome").ToString & ", " & Today.Day & " de " & formatarData(dataAtual, "MMMM") & " de " & Today.Year, VbStrConv.Uppercase)

                ' The untrimmed phone is kept separately for the #A7 placeholder, while the
                ' trimmed phone already sits inside the address line.
                telefoneEstabelecimento = DataReader("cfone").ToString

                Dim nomeEstabelecimento As String = DataReader("cfantasia").ToString
                DataReader.Close()

                ' The template is read line by line with the system default encoding. AppendLine
                ' re-adds a line break after each line, so the builder holds the whole template
                ' before any placeholder is replaced.
                SR = New StreamReader(documentos & "cartacobrancaum.html", System.Text.Encoding.Default)
                While Not SR.EndOfStream
                    stringBuilder.AppendLine(SR.ReadLine)
                End While
                SR.Close()

                ' StringBuilder.Replace changes every occurrence of a placeholder, and #A1 and #A8
                ' both receive the establishment's trade name. With only #A1 to #A8 in use,
                ' replacing #A1 first cannot damage another placeholder. A placeholder such as
                ' #A10 would be broken, since #A1 matches its prefix.
                stringBuilder.Replace("#A1", nomeEstabelecimento)
                stringBuilder.Replace("#A2", enderecoEstabelecimento)
                stringBuilder.Replace("#A3", localData)
                stringBuilder.Replace("#A4", nomeUsuario)
                ' #A5 receives dataAtual as is, without formatarData, while #A6 receives the
                ' comma-separated list of overdue due dates.
                stringBuilder.Replace("#A5", dataAtual)
                stringBuilder.Replace("#A6", documento)
                stringBuilder.Replace("#A7", telefoneEstabelecimento)
                stringBuilder.Replace("#A8", nomeEstabelecimento)
                ' The letter is shown in portrait. The second argument is the same position that
                ' gerarCarneModeloUm fills with its success flag, and here it is always True
                ' because at least one overdue entry was counted.
                mostrarRelatorio(stringBuilder.ToString, True, "retrato")

                sucesso = True

            End If

            ' False here means either the count was zero or nothing was displayed.
            Return sucesso
        Catch ex As Exception
            mostrarErro(ex)
            If Not DataReader Is Nothing Then
                DataReader.Close()
            End If
            Return False
        End Try
    End Function

    Public Sub relatorioEtiquetaEmitenteDestinatario(ByVal codigoCliente As String)
        ' Starts as Nothing so the Catch block closes a reader only if one was opened.
        Dim DataReader As DbDataReader = Nothing
        Dim arquivo As FileStream
        Dim cFantasiaCliente, cEnderecoCliente, cCepCliente, cNomeCidadeCliente, cUFCliente As String
        Dim cFantasiaEstabelecimento, cEnderecoEstabelecimento, cCepEstabelecimento, cNomeCidadeEstabelecimento, cUFEstabelecimento As String

        Try

            ' Reads the client's name, address, postcode, city and state. The number column is
            ' aliased numerocliente so it has its own name in the result. A client code with no
            ' matching row makes the field reads throw, which ends in the Catch before any file is
            ' written.
            DataReader = selecionarSQL("select cliente.cfantasia, cliente.cendereco, cliente.cnumero as numerocliente, cliente.ccep, cidade.cnome, cidade.cuf from cliente,cidade where cliente.ncodigo = " & CLng(codigoCliente) & " and cliente.ncidade = cidade.ncodigo")
            DataReader.Read()

            cFantasiaCliente = DataReader("cfantasia").ToString
            cEnderecoCliente = DataReader("cendereco").ToString & " " & DataReader("numerocliente").ToString
            cCepCliente = DataReader("ccep").ToString
            cNomeCidadeCliente = DataReader("cnome").ToString
            cUFCliente = DataReader("cuf").ToString

            DataReader.Close()

            ' Establishment data is read in the same shape as the client data, with the number
            ' aliased numeroestabelecimento. Only the first row is used.
            DataReader = selecionarSQL("select estabelecimento.cfantasia, estabelecimento.cendereco, estabelecimento.cnumero as numeroestabelecimento, estabelecimento.ccep, cidade.cnome, cidade.cuf from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo")
            DataReader.Read()

            cFantasiaEstabelecimento = DataReader("cfantasia").ToString
            cEnderecoEstabelecimento = DataReader("cendereco").ToString & " " & DataReader("numeroestabelecimento").ToString
            cCepEstabelecimento = DataReader("ccep").ToString
            cNomeCidadeEstabelecimento = DataReader("cnome").ToString
            cUFEstabelecimento = DataReader("cuf").ToString

            DataReader.Close()

            Dim stringBuilder As New System.Text.StringBuilder
            ' The markup is built by hand with tab indentation. The tabs only make the written
            ' file readable and do not change how it renders.
            stringBuilder.AppendLine("<!DOCTYPE html>")
            stringBuilder.AppendLine("<html>")
            stringBuilder.AppendLine(vbTab & "<head>")
            stringBuilder.AppendLine(vbTab & vbTab & "<title>Etiqueta de cobrança</title>")
            ' The declared charset tells a browser how to decode the file, while the bytes are
            ' written further down with Encoding.Default. Accented text such as DESTINATÁRIO
            ' depends on both, so keep the two in agreement.
            stringBuilder.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            stringBuilder.AppendLine(vbTab & vbTab & "<style type='text/css'>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "td{")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-family: sans-serif;")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-size: 10pt;")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "}")
            ' The inverter class rotates its element by 180 degrees. The rule is repeated with
            ' vendor prefixes so engines that understand only a prefixed form still apply it, and
            ' it is used on the sender block alone.
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & ".inverter{")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "transform:rotate(180deg);")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "-ms-transform:rotate(180deg); /* IE 9 */")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "-moz-transform:rotate(180deg); /* Firefox */")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "-webkit-transform:rotate(180deg); /* Safari and Chrome */")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "-o-transform:rotate(180deg); /* Opera */")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "}")
            stringBuilder.AppendLine(vbTab & vbTab & "</style>")
            stringBuilder.AppendLine(vbTab & "</head>")
            stringBuilder.AppendLine("<body>")
            ' The page is a 190mm wide table with two 92mm rows separated by a 1mm row. The upper
            ' row carries the sender and the lower row the recipient.
            stringBuilder.AppendLine(vbTab & vbTab & "<table align='center' style='width: 190mm;' border='0'>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 92mm;'>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td valign='middle'>")
            ' The sender block is right-aligned with a 10mm right margin and rotated, so it prints
            ' upside down relative to the recipient block.
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<table align='right' class='inverter' border='0' style='margin-right: 10mm'>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td><b>EMITENTE</b></td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & cFantasiaEstabelecimento & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & cEnderecoEstabelecimento & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & cCepEstabelecimento & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            ' City and state are separated by two spaces. The recipient row below uses the same
            ' layout.
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & cNomeCidadeEstabelecimento & "  " & cUFEstabelecimento & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</table>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            ' A 1mm spacer row between the two 92mm halves.
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 1mm;'><td></td></tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 92mm;'>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td valign='middle' >")
            ' The recipient block is left-aligned with a 10mm left margin and is not rotated.
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<table align='left' border='0' style='margin-left: 10mm'>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td><b>DESTINATÁRIO</b></td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & cFantasiaCliente & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & cEnderecoCliente & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & cCepCliente & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & cNomeCidadeCliente & "  " & cUFCliente & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</table>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            stringBuilder.AppendLine(vbTab & vbTab & "</table>")
            stringBuilder.AppendLine("</body>")
            stringBuilder.AppendLine("</html>")

            DataReader.Close()

            ' FileMode.Create overwrites any earlier file, so each call replaces the previous
            ' etiqueta.html. The temp folder under the working directory must already exist,
            ' otherwise the FileStream constructor throws and the Catch reports it.
            arquivo = New FileStream(Environment.CurrentDirectory & "\temp\etiqueta.html", FileMode.Create)
            ' Text is encoded with the system default encoding. Closing the writer flushes the
            ' text into the file before the file is opened below.
            Dim SW As New StreamWriter(arquivo, System.Text.Encoding.Default)

            SW.Write(stringBuilder)
            SW.Close()
            arquivo.Close()

            ' Pending window messages are processed before the file is launched.
            Application.DoEvents()
            ' The label is opened by starting its path as a process, and this method does not wait
            ' for that process to finish.
            Process.Start(Environment.CurrentDirectory & "\temp\etiqueta.html")
        Catch ex As Exception
            mostrarErro(ex)
            If Not DataReader Is Nothing Then
                DataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds a payment booklet with one two-part block per receivable code in codigoContas, in
    ''' list order. The whole document is passed to mostrarRelatorio once, after the loop. A failure
    ''' on any code, such as a value CLng cannot convert or a code with no matching row, aborts the
    ''' loop, so nothing is shown and only mostrarErro runs.
    ''' </summary>
    Public Sub gerarCarneModeloUm(ByVal codigoContas As System.Collections.IList)

        ' Starts as Nothing so the Catch block closes a reader only if one is assigned.
        Dim DataReader As DbDataReader = Nothing
        Dim stringBuilder As New System.Text.StringBuilder
        Dim nomeEstabelecimento, enderecoEstabelecimento, telefoneEstabelecimento, telefoneCliente As String
        Dim numeroParcela, vencimento, valor As String
        Dim NomeCliente, CPFCliente, codigoCliente, dataVencimento As String
        ' Interest charged per day for the current receivable, recomputed on each iteration from
        ' its value and its client's percentage.
        Dim valorJurosDia As Double
        ' Number of blocks on the current page. It counts 1, 2, 3 and then resets, so a page
        ' spacer follows every third block.
        Dim totalContas As Integer
        Dim informacaoJuros As String

        Try
            Dim sucessoRelatorio As Boolean = False

            ' This is the generation date printed in the DATA row of every block. Despite the
            ' variable name, it comes from dataAtual and not from any receivable's due date.
            dataVencimento = dataAtual()
            ' The generation time is formatted as HH:mm:ss once, so every block shows the same
            ' time.
            Dim horaGerado As String = formatarData(DateTime.Now.ToString, "HH:mm:ss")

            'buscar dados do estabelecimento
            DataReader = selecionarSQL("select estabelecimento.cfantasia, estabelecimento.cfone, estabelecimento.cendereco, estabelecimento.cnumero as numeroestabelecimento, cidade.cnome, cidade.cuf from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo")
            ' Only the first establishment row is used. With no row the field reads throw and no
            ' booklet is produced.
            DataReader.Read()

            nomeEstabelecimento = DataReader("cfantasia").ToString
            ' The address is shaped as "street number - city / state".
            enderecoEstabelecimento = DataReader("cendereco").ToString & " " & DataReader("numeroestabelecimento").ToString & " - " & DataReader("cnome").ToString & " / " & DataReader("cuf").ToString
            telefoneEstabelecimento = DataReader("cfone").ToString()

            DataReader.Close()

            ' The document head is written once before the loop and the body is closed after it,
            ' so each iteration must add only complete tables and spacers.
            stringBuilder.AppendLine("<html>")
            stringBuilder.AppendLine(vbTab & "<head>")
            stringBuilder.AppendLine(vbTab & vbTab & "<title>Carnê de pagamento</title>")
            stringBuilder.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            stringBuilder.AppendLine(vbTab & vbTab & "<style type='text/css'>")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & ".area{")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-width: 1px;")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-color: black;")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "border-style: solid;")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "}")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & ".titulo{")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-weight: bold;")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "}")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "td{")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-family: Arial;")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "font-size: 8pt;")
            stringBuilder.AppendLine(vbTab & vbTab & vbTab & "}")
            stringBuilder.AppendLine(vbTab & vbTab & "</style>")
            ' Whatever getEstilo returns for carne1.css is placed inside head, after the inline
            ' style element, so it has to be valid head content.
            stringBuilder.AppendLine(getEstilo("carne1.css"))
            stringBuilder.AppendLine(vbTab & "</head>")
            stringBuilder.AppendLine(vbTab & "<body>")

            ' ni is the shared variable declared outside this method, and each index reads one
            ' receivable by its code. An empty list skips the loop, leaving sucessoRelatorio False
            ' and the body empty.
            For ni = 0 To codigoContas.Count - 1
                ' This is set on every iteration, so it is True as soon as one block has been
                ' started.
                sucessoRelatorio = True

                ' Reads one receivable joined to its client, converting codigoContas(ni) with
                ' CLng, so a non-numeric entry throws and aborts the whole booklet. Read() is
                ' unchecked, so a code without a row makes the field reads below throw.
                DataReader = selecionarSQL("select conta_receber.cparcela, conta_receber.dvencimento, conta_receber.nvalor_atual, cliente.cfantasia, cliente.npercentual_juros, cliente.ncodigo, cliente.cfone, cliente.ccnpj from conta_receber, cliente where conta_receber.ncodigo = " & CLng(codigoContas(ni)) & " and conta_receber.ncliente = cliente.ncodigo ")
                DataReader.Read()

                ' Counts this block toward the three-per-page cycle, which is checked after the
                ' block's markup.
                totalContas += 1

                numeroParcela = DataReader("cparcela").ToString
                vencimento = formatarData(DataReader("dvencimento").ToString)
                ' FormatCurrency applies the current culture's currency symbol and separators.
                valor = FormatCurrency(DataReader("nvalor_atual"))
                codigoCliente = DataReader("ncodigo").ToString
                NomeCliente = DataReader("cfantasia").ToString
                telefoneCliente = DataReader("cfone").ToString
                CPFCliente = DataReader("ccnpj").ToString

                ' Daily interest is the current value times the client's percentage divided by
                ' 100. For example, a value of 150 with a percentage of 2 gives 150 × 2 / 100 = 3,
                ' printed with two decimals in the culture's currency format.
                valorJurosDia = CDbl(DataReader("nvalor_atual")) * CDbl(DataReader("npercentual_juros")) / 100
                ' The notice appears only in the right-hand part of the block. The grace-day count
                ' from config is inserted as a bare number, followed by the daily interest amount.
                informacaoJuros = "Após " & config.nqtde_dias_carencia & " de carência será cobrado " & FormatCurrency(valorJurosDia, 2) & " de juros por dia"

                '*************************************************************************************************************************'
                stringBuilder.AppendLine(vbTab & vbTab & "<table align='center'>")
                ' Each receivable produces one centered outer table. Its first row holds two
                ' header boxes, then comes a spacer row, then a row with two detail boxes side by
                ' side.
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<table class='area' width='100%'>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 1mm;'></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='font-size: 18pt; font-weight: bold; font-style: italic;'>" & nomeEstabelecimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 1mm;'></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='font-style: italic'>" & telefoneEstabelecimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</table>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                ' A 2mm gap column between the left and right parts. The left header shows the
                ' establishment name and phone, and the right header adds the address.
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 2mm;'></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<table class='area' width='100%'>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 1mm;'></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='font-size: 18pt; font-weight: bold; font-style: italic;'>" & nomeEstabelecimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 1mm;'></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='font-style: italic'>" & enderecoEstabelecimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 1mm;'></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='font-style: italic'>" & telefoneEstabelecimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</table>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                ' A 2mm spacer row between the header boxes and the detail boxes.
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='height: 2mm;'></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<table class='area'>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 1mm;'></td>")
                ' The left detail box uses 18mm labels and 55mm values. It repeats the same fields
                ' as the right box, without the interest notice.
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 18mm;' class='titulo'>PARCELA:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 55mm;'>" & numeroParcela & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>VENCTO:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & vencimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>VALOR:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & valor & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>CLIENTE:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & codigoCliente & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>NOME:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & NomeCliente & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>CPF:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & CPFCliente & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>DATA:</td>")
                ' DATA shows the generation date held in dataVencimento, while the receivable's
                ' own due date is in the VENCTO row.
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & dataVencimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>HORA:</td>")
                ' HORA shows the single generation time computed before the loop.
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & horaGerado & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</table>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 2mm;'></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<table class='area'>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 1mm;'></td>")
                ' The right detail box uses 16mm labels and 110mm values, which makes it the wider
                ' part of the block.
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 16mm;' class='titulo'>PARCELA:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='width: 110mm;'>" & numeroParcela & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>VENCTO:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & vencimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>VALOR:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & valor & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>CLIENTE:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & codigoCliente & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>NOME:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & NomeCliente & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>CPF:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & CPFCliente & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>DATA:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & dataVencimento & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td></td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class='titulo'>HORA:</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>" & horaGerado & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                ' The last row of the right box carries the interest notice, right-aligned in the
                ' value column.
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td style='font-style: italic; text-align: right;'>" & informacaoJuros & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</table>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
                stringBuilder.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                stringBuilder.AppendLine(" " & vbTab & vbTab & "</table>")

                ' After the third block the counter resets and the espacamentoPagina spacer is
                ' written, while other blocks get espacamentoCarne. For example, five codes give
                ' the spacers Carne, Carne, Pagina, Carne, Carne.
                If totalContas = 3 Then
                    totalContas = 0
                    stringBuilder.AppendLine(vbTab & vbTab & "<div class='espacamentoPagina'></div>")
                Else
                    stringBuilder.AppendLine(vbTab & vbTab & "<div class='espacamentoCarne'></div>")
                End If

                ' This receivable's reader is closed at the end of each iteration, before the next
                ' query reuses the variable.
                DataReader.Close()
                '*************************************************************************************************************************
            Next

            stringBuilder.AppendLine(" " & vbTab & "</body>")
            stringBuilder.AppendLine(" </html>")

            ' The document is shown once, in portrait, after all blocks are built.
            ' sucessoRelatorio is False only when the list was empty.
            mostrarRelatorio(stringBuilder.ToString, sucessoRelatorio, "retrato")

        Catch ex As Exception
            ' The report is displayed only after the loop, so an exception on any block discards
            ' everything built so far.
            mostrarErro(ex)
            If Not DataReader Is Nothing Then
                DataReader.Close()
            End If
        End Try

    End Sub

End Module
