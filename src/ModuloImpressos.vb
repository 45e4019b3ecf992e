''' <summary>
''' Builds printed documents for a parallel printer: a two-part slip of printer commands with
''' customer, installment and amount fields, and a plain-text receipt. Each is written first to
''' imp.txt in the current directory and then sent to LPT1. Small string helpers support the
''' receipt: esp makes runs of spaces, md fixes text to an exact width, uppercases it and strips
''' accents through retiraacentos, and centralizarTexto left-pads trimmed text to center it in a
''' column. Both printing routines reuse the same imp.txt path, so each call overwrites the file
''' left by the previous one.
''' </summary>
Module ModuloImpressos

    Public Function transformarDataParaExtenso(ByRef data As Date) As String

        Dim vdata As String
        Dim vdia As String
        Dim vmesano As String

        vdia = extenso(data.Day, "dias", "dia")

        vmesano = extenso(data.Year, "", "")

        vdata = vdia + " do mês de " + Format(data, "MMMM") + " no ano de " + vmesano

        Return vdata
    End Function

    Public Function esp(ByRef qtdeEspaco As Integer) As String

        Dim i As Integer
        Dim v As String

        v = ""

        ' A zero or negative count skips the loop and returns an empty string, which
        ' centralizarTexto relies on when text is wider than the column; esp(3) gives three
        ' spaces.
        For i = 1 To qtdeEspaco
            v = v + " "
        Next i

        Return v

    End Function

    Public Function centralizarTexto(ByRef texto As String, ByRef tamanho As Integer) As String

        Dim vTam As Integer

        ' Text whose trimmed length already equals tamanho is returned untrimmed and unchanged.
        If Len(texto.Trim) = tamanho Then
            Return texto
        End If

        vTam = tamanho - Len(texto.Trim)

        ' vTam is made even before halving so the floating division assigned to an Integer is
        ' exact and needs no rounding. Example: "ABC" in 10 gives 7, then 6, then 3 spaces, so "
        ' ABC".
        If vTam Mod 2 <> 0 Then
            vTam -= 1
        End If

        vTam = vTam / 2
        ' Only left padding is added, so the result is not filled out to tamanho. Because texto is
        ' ByRef, a variable passed in also receives the padded text. Text longer than tamanho
        ' gives a negative vTam, so esp adds nothing and the trimmed text comes back as it is.
        texto = esp(vTam) + texto.Trim

        Return texto
    End Function

    Public Function retiraacentos(ByVal s As String) As String
        Dim i As Integer
        Dim resp As String
        Dim letra As String
        resp = ""
        ' Mid is 1-based and takes one character at a time; an empty input returns "".
        For i = 1 To Len(s)
            letra = Mid(s, i, 1)
            ' Only the accented vowels and cedillas listed here are replaced, each by one
            ' character, so the length never changes; any other character, such as ñ, is copied as
            ' it is.
            Select Case letra
                Case "Á", "À", "Ã", "Â", "Ä"
                    letra = "A"
                Case "á", "à", "ã", "â", "ä"
                    letra = "a"
                Case "É", "È", "Ê", "Ë"
                    letra = "E"
                Case "é", "è", "ê", "ë"
                    letra = "e"
                Case "Í", "Ì", "Î", "Ï"
                    letra = "I"
                Case "í", "ì", "î", "ï"
                    letra = "i"
                Case "Ó", "Ò", "Õ", "Ô", "Ö"
                    letra = "O"
                Case "ó", "ò", "õ", "ô", "ö"
                    letra = "o"
                Case "Ú", "Ù", "Û", "Ü"
                    letra = "U"
                Case "ú", "ù", "û", "ü"
                    letra = "u"
                Case "Ç"
                    letra = "C"
                Case "ç"
                    letra = "c"

            End Select
            resp = resp + letra
        Next
        Return resp
    End Function

    'This will set character length to a maximum of tamanhoCampo(param)
    Public Function md(ByRef texto As String, ByRef tamanhoCampo As Short) As String

        'preenche com espaco
        Dim Preenchimento As Char = CChar(" ")

        ' The text is padded with trailing spaces or cut so it is exactly tamanhoCampo long; being
        ' ByRef, the caller's variable gets this resized text but not the uppercase form.
        If Len(texto) < tamanhoCampo Then
            texto = texto + New String(Preenchimento, tamanhoCampo - (Len(texto)))
        ElseIf Len(texto) > tamanhoCampo Then
            texto = Mid(texto, 1, tamanhoCampo)
        End If

        ' UCase runs first, so lowercase accents become uppercase ones before retiraacentos maps
        ' them. Example: md("José", 6) gives "José  ", then "JOSÉ  ", then "JOSE  ".
        Return retiraacentos(UCase(texto))
    End Function

    Public Sub imprimirCarneZebra(ByRef codigoCliente As String, ByRef nomeCliente As String, ByRef cpfCliente As String, ByRef numeroDocumento As String, ByRef parcela As String, ByRef vencimento As String, ByRef valor As String, ByRef emissao As String, ByRef moraDiaria As String, ByRef idConta As String)
        Dim linha1, linha2, linha3, linha4, linha5, linha6, linha7, linha8, linha9, linha10, linha11, linha12, linha13, linha14, linha15, linha16, linha17, linha18, linha19, linha20, linha21, linha22, linha23, linha24, linha25, linha26, linha27, linha28 As String
        Dim tempo As String = Environment.CurrentDirectory + "\imp.txt"
        ' The command file is built in three batches that reuse linha1 to linha28, so each batch
        ' must be written before its variables are reassigned.
        Dim sWriter As IO.StreamWriter = IO.File.CreateText(tempo)

        ' The first batch lays out the upper half between y 100 and about 420. The Multa value is
        ' always the literal "0,00", and field values are placed inside double quotes as they are.
        linha1 = ""
        linha2 = "N"
        linha3 = "q700"
        linha4 = "LO15,100,650,3"
        linha5 = "A30,110,0,3,1,1,N,""Cliente: """
        linha6 = "A140,110,0,3,1,1,N,""" & codigoCliente & """"
        linha7 = "A250,110,0,3,1,1,N,""Cpf: " & cpfCliente & """"
        linha8 = "A30,150,0,4,1,1,N,""" & UCase(nomeCliente) & """"
        linha9 = "LO15,180,650,3"
        linha10 = "A30,190,0,3,1,1,N,""Documento"""
        linha11 = "A30,230,0,4,1,1,N,""" & UCase(numeroDocumento) & """"
        linha12 = "LO161,180,3,80"
        linha13 = "A170,190,0,3,1,1,N,""Parcela"""
        linha14 = "A170,230,0,4,1,1,N,""" & parcela & """"
        linha15 = "LO322,180,3,80"
        linha16 = "A340,190,0,3,1,1,N,""Vencimento"""
        linha17 = "A340,230,0,4,1,1,N,""" & vencimento & """"
        linha18 = "LO520,180,3,80"
        linha19 = "A530,190,0,3,1,1,N,""Valor"""
        linha20 = "A530,230,0,4,1,1,N,""" & valor & """"
        linha21 = "LO15,260,650,3"
        linha22 = "A60,270,0,3,1,1,N,""Emissao"""
        linha23 = "A60,310,0,4,1,1,N,""" & emissao & """"
        linha24 = "LO215,260,3,80"
        linha25 = "A275,270,0,3,1,1,N,""Multa"""
        linha26 = "A275,310,0,4,1,1,N,""0,00"""
        linha27 = "LO430,260,3,80"
        linha28 = "A500,270,0,3,1,1,N,""Mora dia"""
        sWriter.WriteLine(linha1)
        sWriter.WriteLine(linha2)
        sWriter.WriteLine(linha3)
        sWriter.WriteLine(linha4)
        sWriter.WriteLine(linha5)
        sWriter.WriteLine(linha6)
        sWriter.WriteLine(linha7)
        sWriter.WriteLine(linha8)
        sWriter.WriteLine(linha9)
        sWriter.WriteLine(linha10)
        sWriter.WriteLine(linha11)
        sWriter.WriteLine(linha12)
        sWriter.WriteLine(linha13)
        sWriter.WriteLine(linha14)
        sWriter.WriteLine(linha15)
        sWriter.WriteLine(linha16)
        sWriter.WriteLine(linha17)
        sWriter.WriteLine(linha18)
        sWriter.WriteLine(linha19)
        sWriter.WriteLine(linha20)
        sWriter.WriteLine(linha21)
        sWriter.WriteLine(linha22)
        sWriter.WriteLine(linha23)
        sWriter.WriteLine(linha24)
        sWriter.WriteLine(linha25)
        sWriter.WriteLine(linha26)
        sWriter.WriteLine(linha27)
        sWriter.WriteLine(linha28)


        ' linha1 still belongs to the upper half, carrying the daily-interest value under the
        ' "Mora dia" label written just before.
        linha1 = "A500,310,0,4,1,1,N,""" & moraDiaria & """"
        linha2 = "LO15,340,650,3"
        linha3 = "A60,350,0,3,1,1,N,""Desconto"""
        linha4 = "LO215,340,3,80"
        linha5 = "A275,350,0,3,1,1,N,""Acrescimo"""
        linha6 = "LO430,340,3,80"
        linha7 = "A500,350,0,3,1,1,N,""Valor pago"""
        linha8 = "LO15,420,650,3"
        linha9 = "A275,430,0,3,1,1,N,""Autenticacao"""
        linha10 = "LO15,620,650,3"
        ' nome_empresa is written once, between the two halves. From linha13 on, the customer
        ' block repeats the upper one with every y coordinate moved down by 600, for example 110
        ' to 710.
        linha11 = "A30,640,0,3,2,2,N,""" & nome_empresa & """"
        linha12 = "LO15,700,650,3"
        linha13 = "A30,710,0,3,1,1,N,""Cliente: """
        linha14 = "A140,710,0,3,1,1,N,""" & codigoCliente & """"
        linha15 = "A250,710,0,3,1,1,N,""Cpf: " & cpfCliente & """"
        linha16 = "A30,750,0,4,1,1,N,""" & UCase(nomeCliente) & """"
        linha17 = "LO15,780,650,3"
        linha18 = "A30,790,0,3,1,1,N,""Documento"""
        linha19 = "A30,830,0,4,1,1,N,""" & UCase(numeroDocumento) & """"
        linha20 = "LO161,780,3,80"
        linha21 = "A170,790,0,3,1,1,N,""Parcela"""
        linha22 = "A170,830,0,4,1,1,N,""" & parcela & """"
        linha23 = "LO322,780,3,80"
        linha24 = "A340,790,0,3,1,1,N,""Vencimento"""
        linha25 = "A340,830,0,4,1,1,N,""" & vencimento & """"
        linha26 = "LO520,780,3,80"
        linha27 = "A530,790,0,3,1,1,N,""Valor"""
        linha28 = "A530,830,0,4,1,1,N,""" & valor & """"

        sWriter.WriteLine(linha1)
        sWriter.WriteLine(linha2)
        sWriter.WriteLine(linha3)
        sWriter.WriteLine(linha4)
        sWriter.WriteLine(linha5)
        sWriter.WriteLine(linha6)
        sWriter.WriteLine(linha7)
        sWriter.WriteLine(linha8)
        sWriter.WriteLine(linha9)
        sWriter.WriteLine(linha10)
        sWriter.WriteLine(linha11)
        sWriter.WriteLine(linha12)
        sWriter.WriteLine(linha13)
        sWriter.WriteLine(linha14)
        sWriter.WriteLine(linha15)
        sWriter.WriteLine(linha16)
        sWriter.WriteLine(linha17)
        sWriter.WriteLine(linha18)
        sWriter.WriteLine(linha19)
        sWriter.WriteLine(linha20)
        sWriter.WriteLine(linha21)
        sWriter.WriteLine(linha22)
        sWriter.WriteLine(linha23)
        sWriter.WriteLine(linha24)
        sWriter.WriteLine(linha25)
        sWriter.WriteLine(linha26)
        sWriter.WriteLine(linha27)
        sWriter.WriteLine(linha28)

        ' This batch finishes the lower copy. Only linha1 to linha18 are written, so the leftover
        ' values of linha19 to linha28 from the second batch are not emitted again. idConta
        ' appears only in the B command.
        linha1 = "LO15,860,650,3"
        linha2 = "A60,870,0,3,1,1,N,""Emissao"""
        linha3 = "A60,910,0,4,1,1,N,""" & emissao & """"
        linha4 = "LO215,860,3,80"
        linha5 = "A275,870,0,3,1,1,N,""Multa"""
        linha6 = "A275,910,0,4,1,1,N,""0,00"""
        linha7 = "LO430,860,3,80"
        linha8 = "A500,870,0,3,1,1,N,""Mora dia"""
        linha9 = "A500,910,0,4,1,1,N,""" & moraDiaria & """"
        linha10 = "LO15,940,650,3"
        linha11 = "A60,950,0,3,1,1,N,""Desconto"""
        linha12 = "LO215,940,3,80"
        linha13 = "A275,950,0,3,1,1,N,""Acrescimo"""
        linha14 = "LO430,940,3,80"
        linha15 = "A500,950,0,3,1,1,N,""Valor pago"""
        linha16 = "LO15,1020,650,3"
        linha17 = "B200,1050,0,1,4,4,80,N,""" & idConta & """"
        linha18 = "P1"

        sWriter.WriteLine(linha1)
        sWriter.WriteLine(linha2)
        sWriter.WriteLine(linha3)
        sWriter.WriteLine(linha4)
        sWriter.WriteLine(linha5)
        sWriter.WriteLine(linha6)
        sWriter.WriteLine(linha7)
        sWriter.WriteLine(linha8)
        sWriter.WriteLine(linha9)
        sWriter.WriteLine(linha10)
        sWriter.WriteLine(linha11)
        sWriter.WriteLine(linha12)
        sWriter.WriteLine(linha13)
        sWriter.WriteLine(linha14)
        sWriter.WriteLine(linha15)
        sWriter.WriteLine(linha16)
        sWriter.WriteLine(linha17)
        sWriter.WriteLine(linha18)

        ' The writer must be closed so its contents are flushed before File.Copy reads imp.txt and
        ' overwrites to LPT1.
        sWriter.Close()
        IO.File.Copy(tempo, "LPT1", True)
    End Sub


    Public Sub imprimirReciboBaixa(ByRef valorBaixa As String, ByRef numeroDocto As String, ByRef acrescimo As String, ByRef desconto As String, ByRef dataBaixa As String, ByRef valorRecebido As String)

        Dim dr As Common.DbDataReader = Nothing
        Dim tempo As String = Environment.CurrentDirectory + "\imp.txt"
        Dim sWriter As IO.StreamWriter = Nothing
        Try

            sWriter = IO.File.CreateText(tempo)

            ' Only the first row of the cidade and estabelecimento join is used; dr.Read() is
            ' called once, and its result is not checked.
            dr = selecionarSQL("select cidade.cnome,cidade.cuf,estabelecimento.cfone, estabelecimento.cfantasia, estabelecimento.cfone, estabelecimento.cendereco, estabelecimento.cbairro, estabelecimento.cnumero, estabelecimento.ccnpj " & _
                               "from cidade, estabelecimento " & _
                               "where cidade.ncodigo = estabelecimento.ncidade")

            dr.Read()

            ' The 40-character dash rule centered in 50 columns gets 5 leading spaces (10 spare,
            ' halved).
            sWriter.WriteLine(centralizarTexto("----------------------------------------", 50))
            ' md pads to 50, and centralizarTexto then trims that padding before centering. A name
            ' "LOJA" ends up with 23 leading spaces (46 spare, halved).
            sWriter.WriteLine(centralizarTexto(md(dr("cfantasia").ToString, 50), 50))
            sWriter.WriteLine(centralizarTexto(md("CNPJ: " & dr("ccnpj").ToString, 50), 50))
            sWriter.WriteLine(centralizarTexto(md(dr("cendereco").ToString + ", " + dr("cnumero").ToString + " " + dr("cbairro").ToString, 50), 50))
            ' City, state and phone are cut to 12, 9 and 14 characters with single spaces between,
            ' at most 37 characters. Example: 37 gives 13 spare, made even to 12, so 6 leading
            ' spaces.
            sWriter.WriteLine(centralizarTexto(md(dr("cnome").ToString, 12) + esp(1) + md(dr("cuf").ToString, 9) + esp(1) + md(dr("cfone").ToString, 14), 50))
            sWriter.WriteLine("")
            sWriter.WriteLine(centralizarTexto("----------------------------------------", 50))
            sWriter.WriteLine(centralizarTexto("SEM VALOR FISCAL", 50))
            sWriter.WriteLine(centralizarTexto("----------------------------------------", 50))
            sWriter.WriteLine(centralizarTexto("* * * * R E C I B O * * * *", 50))
            sWriter.WriteLine("")
            ' Detail lines are a fixed 5-space indent plus a 40-column field, so md truncates
            ' longer labels and values.
            sWriter.WriteLine(esp(5) + md("DOCTO REFERENTE", 40))
            sWriter.WriteLine(esp(5) + md(numeroDocto, 40))
            sWriter.WriteLine("")
            sWriter.WriteLine(esp(5) + md("VALOR CONTA : " + valorBaixa, 40))
            sWriter.WriteLine(esp(5) + md("VALOR JUROS : " + acrescimo, 40))
            sWriter.WriteLine(esp(5) + md("VALOR DESCTO: " + desconto, 40))
            sWriter.WriteLine(esp(5) + md("VALOR PAGO  : " + valorRecebido, 40))
            sWriter.WriteLine("")
            sWriter.WriteLine(centralizarTexto("----------------------------------------", 50))
            sWriter.WriteLine(centralizarTexto("Recebemos os valores constantes", 50))
            sWriter.WriteLine(centralizarTexto("no(s) docto(s) acima relacionados.", 50))
            sWriter.WriteLine("")
            sWriter.WriteLine("")
            sWriter.WriteLine("")
            ' cnome is read again here, which is why the reader stays open until after the last
            ' line is written.
            sWriter.WriteLine(centralizarTexto(dr("cnome").ToString + ", " + dataBaixa, 50))
            sWriter.WriteLine("")
            sWriter.WriteLine("")
            sWriter.WriteLine("")
            sWriter.WriteLine("")
            sWriter.WriteLine("")
            sWriter.WriteLine("")
            ' The escape sequence is the last thing sent, after the blank lines that feed the
            ' paper.
            sWriter.WriteLine(Chr(27) & "m")

            dr.Close()
            sWriter.Close()

            Dim linha As String
            linha = "type """ + tempo + """ > LPT1"

            ' Shell with its default Wait value returns without waiting for the type command, so
            ' printing continues after this method ends.
            Shell("cmd.exe /c " + linha, AppWinStyle.MinimizedFocus)

        Catch ex As Exception
            ' On any failure the error is shown first, and then whichever of the reader and writer
            ' were opened are closed; nothing is sent to the printer.
            Call mostrarErro(ex)
            If dr IsNot Nothing Then dr.Close()
            If sWriter IsNot Nothing Then sWriter.Close()

        End Try

    End Sub

End Module
