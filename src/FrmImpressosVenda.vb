' Prints or generates the documents of one sale, chosen by the Public codigoDaVenda field:
' contract, sale statement, dot-matrix, ink, Zebra and thermal payment booklets, promissory notes,
' an NF-e text file and a CF-e through the SAT. CmdOk_Click checks the radio buttons and calls one
' routine per choice. Most routines query the database with selecionarSQL into reader fields
' shared by the whole form. The text layouts are written to one temporary file, which is then sent
' to LPT1. Errors are shown with mostrarErro, except in the SAT flow, which uses MsgBox.
Imports System.IO
Imports System.Data.Common

Public Class FrmImpressosVenda
    ''' <summary>
    ''' These three values are set from the first establishment row when the form loads, in
    ''' FrmImpressosVenda_Load.
    ''' </summary>
    Dim nome_empresa As String
    Dim rodape As String
    Dim razao As String
    Dim instrucaoSQL As String
    ''' <summary>
    ''' Several routines share this reader. Each one sets it to Nothing before it queries, so its
    ''' Catch block closes only a reader opened during that same call.
    ''' </summary>
    Dim reader As DbDataReader
    ''' <summary>
    ''' The booklet routines keep this reader open on the establishment's first row while
    ''' readerVenda walks the instalments, so two readers are open at once.
    ''' </summary>
    Dim readerEstabelecimento As DbDataReader
    Dim readerVenda As DbDataReader
    ''' <summary>
    ''' The path is computed when the form instance is built. Each matrix or thermal routine
    ''' truncates and rewrites this same file on every print.
    ''' </summary>
    Dim nomeArquivoTemporario As String = System.Environment.CurrentDirectory & "\imp.txt"
    Dim indice As Short
    ''' <summary>
    ''' The caller must set this before any print. It must hold numeric text, because it is placed
    ''' directly into SQL text and also goes through Integer.Parse and CInt.
    ''' </summary>
    Public codigoDaVenda As String

    Private Sub imprimirContratoDeVenda()
        relatorioContratoVenda(codigoDaVenda)
    End Sub

    Private Sub imprimirPromissoriaTotal()
        gerarNotaPromissoriaTotalVenda(codigoDaVenda)
    End Sub

    ''' <summary>
    ''' Collects the codes of the sale's unpaid instalments (npago = 0) as strings, in ascending
    ''' code order, and passes the list to gerarCarneModeloUm. The reader is closed before the
    ''' generator runs. If nothing is unpaid, an empty list is passed on.
    ''' </summary>
    Private Sub imprimirCarneTintaModelo1()
        reader = Nothing

        Try

            Dim contas As IList = New ArrayList()

            instrucaoSQL = "select ncodigo from conta_receber where nvenda = " & codigoDaVenda & " and npago = 0 order by ncodigo"
            reader = selecionarSQL(instrucaoSQL)

            While (reader.Read)
                contas.Add(reader("ncodigo").ToString)
            End While
            reader.Close()

            gerarCarneModeloUm(contas)

        Catch ex As Exception
            mostrarErro(ex)

            If reader IsNot Nothing Then
                reader.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Builds the same unpaid-instalment list as imprimirCarneTintaModelo1 and hands it to
    ''' gerarCarneModeloDois.
    ''' </summary>
    Private Sub imprimirCarneTintaModelo2()
        Dim contas As IList = New ArrayList()
        reader = Nothing

        Try

            instrucaoSQL = "select ncodigo from conta_receber where nvenda = " & codigoDaVenda & " and npago = 0 order by ncodigo"
            reader = selecionarSQL(instrucaoSQL)

            While (reader.Read)
                contas.Add(reader("ncodigo").ToString)
            End While
            reader.Close()
            gerarCarneModeloDois(contas)

        Catch ex As Exception
            mostrarErro(ex)

            If reader IsNot Nothing Then
                reader.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Builds the same unpaid-instalment list, in code order, and passes it to
    ''' gerarNotaPromissoria.
    ''' </summary>
    Private Sub imprimirPromissoria()
        reader = Nothing
        Try
            Dim contas As IList = New ArrayList()

            instrucaoSQL = "select ncodigo from conta_receber where nvenda = " & codigoDaVenda & " and npago = 0 order by ncodigo"
            reader = selecionarSQL(instrucaoSQL)

            While (reader.Read)
                contas.Add(reader("ncodigo").ToString)
            End While
            reader.Close()

            gerarNotaPromissoria(contas)
        Catch ex As Exception
            mostrarErro(ex)

            If reader IsNot Nothing Then
                reader.Close()
            End If

        End Try
    End Sub

    Private Sub imprimirVenda()
        relatorioDemonstrativoVenda(codigoDaVenda)
    End Sub

    ''' <summary>
    ''' Writes one fixed-column slip per instalment into the temporary file, adds the configured
    ''' number of feed lines, and copies the file to LPT1. Establishment data comes from a single
    ''' row that is read once and reused for every slip.
    ''' </summary>
    Private Sub imprimirCarneToka()
        readerVenda = Nothing
        readerEstabelecimento = Nothing
        Dim sw As StreamWriter = Nothing
        Try
            sw = File.CreateText(nomeArquivoTemporario)

            ' Keeps instalments whose due date is not today and whose current value is above zero.
            ' Unlike the thermal layout, npago is not checked here.
            instrucaoSQL = "select v.ddata,c.ncodigo as codcli,v.ncodigo, c.cfantasia," & _
                            "cparcela,nvalor_atual,dvencimento,c.cendereco, c.cnumero as numerocliente," & _
                            "c.cbairro,cd.cnome as cidade,cd.cuf,c.ccep  from cidade cd,cliente c,venda v,conta_receber " & _
                            "where cd.ncodigo = c.ncidade and v.ncliente = c.ncodigo and nvenda = v.ncodigo " & _
                            "and v.ncodigo = " & codigoDaVenda & " and dvencimento <> '" & CvDataFB(Today) & "' " & _
                            "and nvalor_atual >0 "

            readerVenda = selecionarSQL(instrucaoSQL)

            instrucaoSQL = "select cidade.cnome,cidade.cuf,estabelecimento.cfone, estabelecimento.cfantasia, estabelecimento.ccep, " & _
                            "estabelecimento.cendereco, estabelecimento.cnumero as numeroestabelecimento from cidade, estabelecimento where cidade.ncodigo = estabelecimento.ncidade"

            readerEstabelecimento = selecionarSQL(instrucaoSQL)
            ' Only the first establishment row is used. If the table is empty, Read returns False,
            ' the first field access throws, and the Catch block stops the print.
            readerEstabelecimento.Read()

            While readerVenda.Read

                ' Every printed line starts with Chr(15). Most values appear twice on the same
                ' line, at two horizontal positions, so each slip carries two copies side by side.
                sw.WriteLine(Chr(15) & esp(10) & md(readerEstabelecimento("cfantasia").ToString, 15) & esp(70) & md(readerEstabelecimento("cfantasia").ToString, 15))
                sw.WriteLine(Chr(15) & esp(10) & md(readerEstabelecimento("cendereco").ToString & " " & readerEstabelecimento("numeroestabelecimento").ToString, 25) & esp(42) & md(readerEstabelecimento("cendereco").ToString & " " & readerEstabelecimento("numeroestabelecimento").ToString, 25) & esp(1) & md(readerEstabelecimento("ccep").ToString, 11) & esp(1) & md(readerEstabelecimento("cNome").ToString, 12) & esp(1) & md(readerEstabelecimento("cuf").ToString, 2))
                sw.WriteLine(Chr(15) & esp(10) & md(readerEstabelecimento("ccep").ToString, 11) & esp(1) & md(readerEstabelecimento("cNome").ToString, 12) & esp(1) & md(readerEstabelecimento("cuf").ToString, 9) & esp(50) & md(extrairNumeros(readerEstabelecimento("cfone").ToString), 11))
                sw.WriteLine(Chr(15) & esp(10) & md(extrairNumeros(readerEstabelecimento("cfone").ToString), 11))
                sw.WriteLine(Chr(15) & md(formatarData(readerVenda("ddata").ToString, "dd/MM/yy"), 10) & esp(2) & md(readerVenda("codcli").ToString, 12) & esp(12) & md(readerVenda("nCodigo").ToString, 8) & esp(15) & md(formatarData(readerVenda("ddata").ToString, "d/M/yy"), 15) & esp(3) & md(readerVenda("codcli").ToString, 18) & esp(23) & md(readerVenda("nCodigo").ToString, 19))
                sw.WriteLine("")
                sw.WriteLine(Chr(15) & md(readerVenda("cparcela").ToString, 13) & esp(2) & md(FormatCurrency(readerVenda("nvalor_atual"), 2), 14) & esp(2) & md(formatarData(readerVenda("dvencimento").ToString, "dd/MM/yy"), 13) & esp(15) & md(readerVenda("cparcela").ToString, 29) & esp(2) & md(FormatCurrency(readerVenda("nvalor_atual"), 2), 26) & esp(3) & md(formatarData(readerVenda("dvencimento").ToString, "d/M/yy"), 18))
                sw.WriteLine("")
                ' The interest percentage comes from config. The amount fields next to it are
                ' always printed as zero.
                sw.WriteLine(Chr(15) & md(FormatNumber(config.percentual_juros, 2) & "%", 7) & esp(12) & md(FormatNumber(0, 2), 11) & esp(30) & md(FormatNumber(config.percentual_juros, 2) & "%", 10) & esp(21) & md(FormatCurrency(0, 2), 15))
                sw.WriteLine("")
                sw.WriteLine(Chr(15) & md(readerVenda("cfantasia").ToString, 45) & esp(14) & md(readerVenda("cfantasia").ToString, 47) & esp(2) & md(readerVenda("cendereco").ToString & " " & readerVenda("numerocliente").ToString, 28))
                sw.WriteLine("")
                sw.WriteLine(Chr(15) & md(readerVenda("cendereco").ToString & " " & readerVenda("numerocliente").ToString, 45) & esp(14) & md(readerVenda("cbairro").ToString, 31) & esp(1) & md(readerVenda("cidade").ToString, 22) & esp(2) & md(readerVenda("cuf").ToString, 3) & esp(5) & md(readerVenda("ccep").ToString, 18))
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                ' These three values are written together, and a line break follows only the
                ' last one.
                sw.Write(Chr(29))
                sw.Write("V"c)
                sw.WriteLine("1")

            End While

            ' Feed lines are added once, after all slips. If config.linhas_carnet is zero or less,
            ' the loop adds none.
            For ni = 1 To config.linhas_carnet
                sw.WriteLine("")
            Next

            ' Everything is closed before the copy so the file holds all written text when it
            ' reaches LPT1.
            readerVenda.Close()
            readerEstabelecimento.Close()
            sw.Close()

            File.Copy(nomeArquivoTemporario, "LPT1")
        Catch ex As Exception
            ' On any failure the open objects are closed and nothing is copied to LPT1.
            mostrarErro(ex)

            If sw IsNot Nothing Then
                sw.Close()
            End If

            If readerVenda IsNot Nothing Then
                readerVenda.Close()
            End If

            If readerEstabelecimento IsNot Nothing Then
                readerEstabelecimento.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Jeans layout. Each instalment becomes a block of padded lines, and every line is preceded by
    ''' esp(coluna + 2), so config.coluna_impressao_carne shifts the whole slip sideways.
    ''' </summary>
    Private Sub imprimirCarneJeans()
        reader = Nothing
        Dim sw As StreamWriter = Nothing
        Try
            Dim coluna As Integer
            sw = File.CreateText(nomeArquivoTemporario)
            coluna = config.coluna_impressao_carne

            ' Excludes only the instalments due today. Neither npago nor the current value is
            ' filtered, unlike the Toka and thermal queries.
            instrucaoSQL = "select v.ddata,c.ncodigo as codcli,v.ncodigo, c.cfantasia," & _
                            "cr.cparcela,cr.nvalor_atual,cr.dvencimento,c.cendereco, c.cnumero as numerocliente," & _
                            "c.cbairro,cd.cnome as cidade,cd.cuf,c.ccep  from cidade cd,cliente c,venda v,conta_receber cr " & _
                            "where cd.ncodigo = c.ncidade and v.ncliente = c.ncodigo and cr.nvenda = v.ncodigo " & _
                            "and v.ncodigo = " & codigoDaVenda & " and dvencimento <> '" & CvDataFB(Today) & "' "

            reader = selecionarSQL(instrucaoSQL)

            ' These five blank lines are written once, before the first slip.
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("")

            While (reader.Read)

                ' The fields start at fixed columns after the margin (here 0, 12, 30, 47, 63 and
                ' 93): each one is padded to the next field's column.
                sw.WriteLine(esp(coluna + 2) & Chr(15) & _
                formatarData(reader("ddata").ToString, "dd/MM/yy").PadRight(12) & _
                reader("codcli").ToString.PadRight(18) & _
                reader("nCodigo").ToString.PadRight(17) & _
                formatarData(reader("ddata").ToString, "dd/MM/yy").PadRight(16) & _
                reader("codcli").ToString.PadRight(30) & _
                reader("nCodigo").ToString)

                sw.WriteLine("")

                ' Columns after the margin are 0, 17, 28, 58, 77 and 97 (17, 17+11, 28+30, 58+19,
                ' 77+20). PadRight never truncates, so a value longer than its width pushes every
                ' later field to the right.
                sw.WriteLine(esp(coluna + 2) & Chr(15) & _
                reader("cparcela").ToString.PadRight(17) & _
                FormatNumber(reader("nvalor_atual").ToString, 2).PadRight(11) & _
                formatarData(reader("dvencimento").ToString, "dd/MM/yy").PadRight(30) & _
                reader("cparcela").ToString.PadRight(19) & _
                FormatNumber(reader("nvalor_atual"), 2).PadRight(20) & _
                formatarData(reader("dvencimento").ToString, "dd/MM/yy"))

                sw.WriteLine("")
                ' Only the configured interest percentage is printed on this line.
                sw.WriteLine(esp(coluna + 2) & Chr(15) & FormatNumber(config.percentual_juros, 2) & "%")
                sw.WriteLine("")
                ' Fields start at 0, 48 and 86. A 38-character name fills its 38-wide slot
                ' exactly, so the address then follows with no space between them.
                sw.WriteLine(esp(coluna + 2) & Chr(15) & _
                UCase(Mid(reader("cfantasia").ToString, 1, 35)).PadRight(48) & _
                UCase(Mid(reader("cfantasia").ToString, 1, 38)).PadRight(38) & _
                UCase(Mid(reader("cendereco").ToString, 1, 23)))

                sw.WriteLine("")

                ' Fields start at 0, 48, 72, 90 and 95. Mid keeps each value shorter than its
                ' padded width, but the state (cuf) is not cut, so a state value over 5 characters
                ' moves the CEP.
                sw.WriteLine(esp(coluna + 2) & Chr(15) & _
                UCase(Mid(reader("cendereco").ToString & " " & reader("numerocliente").ToString, 1, 35)).PadRight(48) & _
                UCase(Mid(reader("cbairro").ToString, 1, 22)).PadRight(24) & _
                UCase(Mid(reader("cidade").ToString, 1, 17)).PadRight(18) & _
                UCase(reader("cuf").ToString).PadRight(5) & _
                reader("ccep").ToString)

                ' Nine blank lines separate one slip from the next.
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
            End While

            reader.Close()

            For ni = 1 To config.linhas_carnet
                sw.WriteLine("")
            Next

            sw.Close()

            File.Copy(nomeArquivoTemporario, "LPT1")
        Catch ex As Exception
            mostrarErro(ex)

            If reader IsNot Nothing Then
                reader.Close()
            End If

            If sw IsNot Nothing Then
                sw.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Picks the matrix layout by the exact text in config.modeloCarneMatricial. Any value other
    ''' than "Toka" or "Jeans" prints nothing.
    ''' </summary>
    Private Sub imprimirCarnet()

        If config.modeloCarneMatricial = "Toka" Then
            imprimirCarneToka()
        ElseIf config.modeloCarneMatricial = "Jeans" Then
            imprimirCarneJeans()
        End If

    End Sub

    ''' <summary>
    ''' The buttons are tested in a fixed order (radioButton4 comes after radioButton9), and only
    ''' the first checked one is acted on. If none is checked, nothing happens.
    ''' </summary>
    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click

        'Imprimir contrato de venda
        If radioButton1.Checked = True Then

            imprimirContratoDeVenda()

            'Imprimir relação das peças de venda
        ElseIf radioButton2.Checked = True Then

            imprimirVenda()

            'Imprimir carnê matricial
        ElseIf radioButton3.Checked = True Then

            imprimirCarnet()

            'Imprimir promissórias
        ElseIf radioButton5.Checked = True Then

            imprimirPromissoria()

            'Imprimir carnê de tinta modelo 1
        ElseIf radioButton6.Checked = True Then

            imprimirCarneTintaModelo1()

            'Imprimir carnê de tinta modelo 2
        ElseIf radioButton7.Checked = True Then

            imprimirCarneTintaModelo2()

        ElseIf radioButton8.Checked = True Then

            ' CInt turns the sale code text into the Integer that imprimirNFe takes.
            imprimirNFe(CInt(codigoDaVenda))

        ElseIf radioButton9.Checked = True Then

            imprimirCarneNaZebra()

        ElseIf radioButton4.Checked = True Then

            gerarCFeSAT()

        ElseIf radioButton10.Checked = True Then

            imprimirPromissoriaTotal()

        ElseIf radioButton11.Checked = True Then

            imprimirCarneNaTermica()

        End If

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Centres the form and reads the first establishment row joined with its city. The company
    ''' name, footer text and corporate name are kept for the form's lifetime.
    ''' </summary>
    Private Sub FrmImpressosVenda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        reader = Nothing

        Try
            CentralizaForm(Me)
            indice = 3

            instrucaoSQL = "select * from estabelecimento,cidade where ncidade = cidade.ncodigo"
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()

            nome_empresa = Trim(reader("cfantasia").ToString)
            ' The footer takes the shape "address - district - city - state - Fone: phone", with
            ' each part trimmed.
            rodape = Trim(reader("cendereco").ToString) & " - " & Trim(reader("cbairro").ToString) & " - " & Trim(reader("cNome").ToString) & " - " & Trim(reader("cuf").ToString) & " - Fone: " & Trim(reader("cfone").ToString)
            razao = Trim(reader("crazaosocial").ToString)
            reader.Close()

            ' Puts initial focus on the promissory-note option.
            Me.ActiveControl = radioButton5 'notas promissórias
        Catch ex As Exception
            mostrarErro(ex)

            If reader IsNot Nothing Then
                reader.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Calls imprimirCarneZebra once for each unpaid instalment, in due-date order. The values are
    ''' formatted here as strings before each call.
    ''' </summary>
    Private Sub imprimirCarneNaZebra()
        reader = Nothing

        Try
            instrucaoSQL = "select cliente.npercentual_juros as percentualJuros, cliente.ncodigo as codigoCliente, cliente.cfantasia as nomeCliente, " &
                "cliente.ccnpj as cpfCliente, conta_receber.cnumero as numeroDocumento, conta_receber.cparcela as parcela, " &
                "conta_receber.dvencimento as vencimento, conta_receber.nvalor_atual as valor, " &
                "conta_receber.demissao as emissao, conta_receber.ncodigo as idConta " &
                "from conta_receber , cliente " &
                "where conta_receber.nvenda = " & codigoDaVenda &
                " and conta_receber.npago = 0 " &
                "And conta_receber.ncliente = cliente.nCodigo order by conta_receber.dvencimento"

            reader = selecionarSQL(instrucaoSQL)

            While (reader.Read)

                ' The charge is percentualJuros percent of the instalment value. For example, 2
                ' and 150 give 2 * 150 / 100 = 3. It is stored as text, turned back into a number
                ' and formatted with two decimals by FormatNumber, then passed as the argument
                ' named serie.
                Dim jurosMulta As String = CDbl(reader("percentualJuros")) * CDbl(reader("valor")) / 100
                Dim codigoCliente As String = reader("codigoCliente").ToString
                Dim nomeCliente As String = reader("nomeCliente").ToString
                Dim cpfCliente As String = reader("cpfCliente").ToString
                Dim numeroDocumento As String = reader("numeroDocumento").ToString
                Dim parcela As String = reader("parcela").ToString
                Dim vencimento As String = formatarData(reader("vencimento").ToString, "dd/MM/yy")
                Dim valor As String = FormatNumber(reader("valor"), 2)
                Dim emissao As String = formatarData(reader("emissao").ToString, "dd/MM/yy")
                Dim serie As String = FormatNumber(jurosMulta, 2)
                Dim idConta As String = reader("idConta").ToString

                Call imprimirCarneZebra(codigoCliente, nomeCliente, cpfCliente, numeroDocumento, parcela, vencimento, valor, emissao, serie, idConta)
            End While

            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' For each unpaid instalment not due today, writes two identical receipt copies, each 50
    ''' columns wide, into the temporary file and prints it through the shell.
    ''' </summary>
    Private Sub imprimirCarneNaTermica()
        readerVenda = Nothing
        readerEstabelecimento = Nothing
        Dim sw As StreamWriter = Nothing

        Try
            sw = File.CreateText(nomeArquivoTemporario)

            ' Unlike the Toka query, this one also requires npago = 0, so only unpaid instalments
            ' are printed.
            instrucaoSQL = "select v.ddata, c.ncodigo as codcli, v.ncodigo, c.ccnpj, c.cfantasia, cparcela, nvalor_atual, dvencimento, " & _
                "c.cendereco, c.cnumero as numerocliente, c.cbairro, cd.cnome as cidade, cd.cuf, c.ccep " & _
                "from cidade cd, cliente c, venda v, conta_receber cr " & _
                "where cd.ncodigo = c.ncidade and c.ncodigo = v.ncliente and v.ncodigo = cr.nvenda " & _
                "and v.ncodigo = " & codigoDaVenda & " and cr.dvencimento <> '" & CvDataFB(Today) & "' and cr.npago = 0 "

            readerVenda = selecionarSQL(instrucaoSQL)

            instrucaoSQL = "select cidade.cnome,cidade.cuf,estabelecimento.cfone, estabelecimento.cfantasia, estabelecimento.ccep, " & _
                            "estabelecimento.cendereco, estabelecimento.cnumero as numeroestabelecimento " & _
                            "from cidade, estabelecimento " & _
                            "where cidade.ncodigo = estabelecimento.ncidade"

            readerEstabelecimento = selecionarSQL(instrucaoSQL)
            ' As in the Toka layout, only the first establishment row is read and reused for every
            ' receipt.
            readerEstabelecimento.Read()

            While readerVenda.Read

                ' Each header value is first passed through md with 50, then centred in a
                ' 50-character line.
                sw.WriteLine(centralizarTexto(md(readerEstabelecimento("cfantasia").ToString, 50), 50))
                sw.WriteLine(centralizarTexto(md(readerEstabelecimento("cendereco").ToString & " " & readerEstabelecimento("numeroestabelecimento").ToString, 50), 50))
                sw.WriteLine(centralizarTexto(md(readerEstabelecimento("ccep").ToString, 11) & esp(1) & md(readerEstabelecimento("cNome").ToString, 12) & esp(1) & md(readerEstabelecimento("cuf").ToString, 9), 50))
                sw.WriteLine(centralizarTexto(md("FONE: " & readerEstabelecimento("cfone").ToString, 50), 50))

                sw.WriteLine("")
                sw.WriteLine(centralizarTexto("----------------------------------------", 50))
                sw.WriteLine(centralizarTexto("CARNE DE PAGAMENTO", 50))
                sw.WriteLine(centralizarTexto("----------------------------------------", 50))

                sw.WriteLine(esp(5) & md("CODIGO.: " & readerVenda("codcli").ToString, 40))
                sw.WriteLine(esp(5) & md("NOME...: " & readerVenda("cfantasia").ToString, 40))
                sw.WriteLine(esp(5) & md("CPF....: " & readerVenda("ccnpj").ToString, 40))

                sw.WriteLine(centralizarTexto("----------------------------------------", 50))
                sw.WriteLine(esp(5) & md("EMISSAO: " & formatarData(readerVenda("ddata").ToString, "dd/MM/yy"), 40))
                sw.WriteLine(esp(5) & md("VENCTO.: " & formatarData(readerVenda("dvencimento").ToString, "dd/MM/yy"), 40))
                sw.WriteLine(esp(5) & md("VALOR..: " & FormatCurrency(readerVenda("nvalor_atual"), 2), 40))
                sw.WriteLine(esp(5) & md("PARCELA: " & readerVenda("cparcela").ToString, 40))
                sw.WriteLine(centralizarTexto("----------------------------------------", 50))

                sw.WriteLine("")
                sw.WriteLine("")

                ' This second block repeats the first block's fields, so each instalment yields
                ' two copies.
                sw.WriteLine(centralizarTexto("----------------------------------------", 50))
                sw.WriteLine(centralizarTexto("CARNE DE PAGAMENTO", 50))
                sw.WriteLine(centralizarTexto("----------------------------------------", 50))

                sw.WriteLine(esp(5) & md("CODIGO.: " & readerVenda("codcli").ToString, 40))
                sw.WriteLine(esp(5) & md("NOME...: " & readerVenda("cfantasia").ToString, 40))
                sw.WriteLine(esp(5) & md("CPF....: " & readerVenda("ccnpj").ToString, 40))

                sw.WriteLine(centralizarTexto("----------------------------------------", 50))
                sw.WriteLine(esp(5) & md("EMISSAO: " & formatarData(readerVenda("ddata").ToString, "dd/MM/yy"), 40))
                sw.WriteLine(esp(5) & md("VENCTO.: " & formatarData(readerVenda("dvencimento").ToString, "dd/MM/yy"), 40))
                sw.WriteLine(esp(5) & md("VALOR..: " & FormatCurrency(readerVenda("nvalor_atual"), 2), 40))
                sw.WriteLine(esp(5) & md("PARCELA: " & readerVenda("cparcela").ToString, 40))
                sw.WriteLine(centralizarTexto("----------------------------------------", 50))

                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")
                sw.WriteLine("")

                ' These two characters are written once, after each instalment's two copies and
                ' blank lines.
                sw.WriteLine(Chr(27) & Chr(109))
            End While

            readerVenda.Close()
            readerEstabelecimento.Close()
            sw.Close()
            ' The file is closed before this point. Shell starts "type file > LPT1" in cmd.exe and
            ' returns without waiting for it to finish.
            Dim arquivoTemp As String = "type """ & nomeArquivoTemporario & """ > LPT1"
            Shell("cmd.exe /c " & arquivoTemp, AppWinStyle.MinimizedFocus)

        Catch ex As Exception
            mostrarErro(ex)

            If sw IsNot Nothing Then
                sw.Close()
            End If

            If readerVenda IsNot Nothing Then
                readerVenda.Close()
            End If

            If readerEstabelecimento IsNot Nothing Then
                readerEstabelecimento.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Asks for a folder and writes the NF-e text that gerarNFeVenda returns for this sale into
    ''' "nfe" followed by the sale's cnumero and ".txt".
    ''' </summary>
    Private Sub imprimirNFe(ByVal codigoVenda As Integer)
        Dim sw As StreamWriter = Nothing
        Dim fs As FileStream = Nothing
        readerVenda = Nothing

        Try
            ' The last chosen folder, kept in caminhoTempNFE, is offered again as the default.
            If Not String.IsNullOrEmpty(caminhoTempNFE) Then
                folderBrowserDialog1.SelectedPath = caminhoTempNFE
            End If

            If folderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim listaVendasGerar As IList = New ArrayList()

                instrucaoSQL = "select cnumero from venda where venda.ncodigo = " & codigoDaVenda
                readerVenda = selecionarSQL(instrucaoSQL)
                ' If the sale has no row, the cnumero access throws and the Catch block reports
                ' the error before any file is created.
                readerVenda.Read()

                Dim numeroVenda As String = readerVenda("cnumero").ToString

                readerVenda.Close()

                Dim caminho As String = folderBrowserDialog1.SelectedPath
                caminhoTempNFE = folderBrowserDialog1.SelectedPath
                Dim nomeArquivo As String = "nfe" & numeroVenda & ".txt"

                ' FileMode.Create overwrites an existing file with the same name.
                fs = New FileStream(caminho & "\" & nomeArquivo, FileMode.Create)

                ' gerarNFeVenda takes a list of sale codes. Here the list holds only this one
                ' sale.
                listaVendasGerar.Add(Integer.Parse(codigoDaVenda))
                ' Encoding.Default writes the text in the system's ANSI code page.
                sw = New StreamWriter(fs, System.Text.Encoding.Default)

                sw.Write(gerarNFeVenda(listaVendasGerar))
                ' Closing the StreamWriter also closes fs, so the later fs.Close has no further
                ' effect.
                sw.Close()
                fs.Close()

                MsgBox("Arquivo da NF-e gerado com sucesso (" & nomeArquivo & ")", MsgBoxStyle.Information, "Controle de lojas")
            End If
            
        Catch ex As Exception
            mostrarErro(ex)

            If Not IsNothing(sw) Then
                sw.Close()
            End If

            If Not IsNothing(fs) Then
                fs.Close()
            End If

            If readerVenda IsNot Nothing Then
                readerVenda.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Issues the CF-e through the SAT, or reprints the receipt when an earlier SAT return is
    ''' stored. It first checks that the SAT is operable, then that the sale has no credit. A sale
    ''' with no stored return must be dated today before it is sent.
    ''' </summary>
    Private Sub gerarCFeSAT()
        Try
            ' The OK button is disabled while the SAT works. Finally turns it back on for every
            ' outcome, including thrown errors.
            CmdOk.Enabled = False

            If Not isSatOperacional() Then
                Throw New System.Exception("O SAT não está operável no momento, por favor verifique.")
            End If

            If vendaPossuiHaver() Then
                Throw New System.Exception("Essa venda possui haver e por isso não é possível gerar o CF-e.")
            End If

            ' A non-empty stored return means a CF-e was already issued, so only the receipt is
            ' produced again.
            Dim retornoSAT As String = getRetornoSatVenda(codigoDaVenda)

            If String.IsNullOrEmpty(retornoSAT) Then

                'Valida se a venda é de hoje
                If Not vendaRealizadaHoje() Then
                    Throw New System.Exception("Não é possível emitir o cupom fiscal eletrônico porque esta venda não foi realizada hoje.")
                End If

                retornoSAT = enviarDados(gerarXMLSat(codigoDaVenda))

                ' The return is saved on the sale only on success, before the receipt is
                ' generated. A failed return is shown to the user and nothing is stored.
                If isVendaRealizadaComSucesso(retornoSAT) Then
                    executarUpdateVendaSAT(codigoDaVenda, retornoSAT)
                    gerarExtratoVenda(codigoDaVenda, retornoSAT)
                Else
                    MsgBox("Não foi possível emitir o CF-e da venda pelo SAT. A mensagem retornada pelo SAT é:  " & retornoSAT, MsgBoxStyle.Information, "Controle de lojas")
                End If

            Else
                ' A stored cancellation blocks reprinting the receipt.
                If Not String.IsNullOrEmpty(getRetornoSatCancelamento(codigoDaVenda)) Then
                    Throw New System.Exception("Não foi possível emitir o cupom fiscal eletrônico pois esta venda já possui um cancelamento de CF-e.")
                End If

                gerarExtratoVenda(codigoDaVenda, retornoSAT)
            End If

        Catch ex As Exception
            ' Errors here, including the checks above, are shown as their plain message instead of
            ' through mostrarErro.
            MsgBox(ex.Message)
        Finally
            CmdOk.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the stored ddata equals Today. Equals compares the full date and
    ''' time, so a stored value with a time other than midnight gives False. A query error also
    ''' gives False, which makes gerarCFeSAT refuse the sale.
    ''' </summary>
    Private Function vendaRealizadaHoje() As Boolean
        reader = Nothing
        Try
            instrucaoSQL = "select ddata from venda where ncodigo = " & codigoDaVenda
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()
            Dim dataVenda As Date = reader("ddata")
            reader.Close()

            If Today().Equals(dataVenda) Then
                Return True
            End If

            Return False

        Catch ex As Exception
            mostrarErro(ex)

            If reader IsNot Nothing Then
                reader.Close()
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the sale's ncredito_cliente is above zero. A missing row or a null value
    ''' throws when read as Double, so the error is shown and False is returned, and gerarCFeSAT
    ''' then goes on.
    ''' </summary>
    Private Function vendaPossuiHaver() As Boolean
        reader = Nothing
        Try
            instrucaoSQL = "select ncredito_cliente from venda where ncodigo  = " & codigoDaVenda
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()
            Dim valorHaver As Double = reader(0)
            reader.Close()

            If valorHaver > 0 Then
                Return True
            End If

            Return False

        Catch ex As Exception
            mostrarErro(ex)

            If reader IsNot Nothing Then
                reader.Close()
            End If
            Return False
        End Try
    End Function

    Private Sub radioButton9_CheckedChanged(sender As Object, e As EventArgs) Handles radioButton9.CheckedChanged

    End Sub

    Private Sub radioButton11_CheckedChanged(sender As Object, e As EventArgs) Handles radioButton11.CheckedChanged

    End Sub
End Class
