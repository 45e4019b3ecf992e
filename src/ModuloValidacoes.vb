' Shared helpers for a Windows Forms store system. They cover database checks that gate actions
' (permissions, client status, authorized-person status, maintenance password), ID lookups,
' keystroke and focus-leave handling for typed text boxes, and Brazilian taxpayer-number check
' digits. They also hold DataGridView helpers and value formatting. Database reads go through
' selecionarSQL, which returns a reader that each routine closes on success and again in its catch
' block; most routines pass failures to mostrarErro, which shows a message and appends to log.txt.
' The module-level user must be filled before possuiPermissao runs, because that routine reads
' user.nCodigo.
Imports System.Data.Common
Imports Npgsql
Module ModuloValidacoes
    ''' <summary>
    ''' Logged-in user; possuiPermissao reads its nCodigo when looking up permission rows.
    ''' </summary>
    Public user As usuario
    Public condicaoPagto As condicaoPagamento
    Public Structure usuario
        Public clogin As String
        Public nCodigo As Integer
        Public cNome As String
    End Structure
    ''' <summary>
    ''' Every member is a String, so amounts and installment counts are kept as text.
    ''' </summary>
    Public Structure condicaoPagamento
        Public codigo As String
        Public descricao As String
        Public qtdeParcela As String
        Public valorOriginal As String
        Public valorCorrigido As String
        Public correcao As String
    End Structure
    ''' <summary>
    ''' Runs one query that returns three counts: unpaid receivables due by today, payables due by
    ''' today, and client cheques not yet compensated that are due by tomorrow. The information
    ''' panel opens modally only when at least one count is above zero. Dates reach SQL as
    ''' yyyy-MM-dd through CvDataFB, and errors are shown and not rethrown.
    ''' </summary>
    Sub mostrarPainel()
        Dim rs As DbDataReader = Nothing
        Try
            rs = selecionarSQL("select (select count(*) from cliente c,venda v,conta_receber cr where c.ncodigo = v.ncliente and v.ncodigo = cr.nvenda and  cr.dvencimento <= '" & CvDataFB(dataAtual) & "' and npago = 0 ) as cr, " & _
                            "(select count(*) from view_contas_a_pagar where vencimento <= '" & CvDataFB(dataAtual) & "') as cp, " & _
                            "(select count(*) from view_cheque_pre_cliente where data_prevista <= '" & CvDataFB(Today.AddDays(1)) & "' and compensado=0) as cheque")
            rs.Read()
            If CInt(rs("cr")) > 0 Or CInt(rs("cp")) > 0 Or CInt(rs("cheque")) > 0 Then
                FrmPainelInformacoes.ShowDialog()
            End If
            rs.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the process row by the recurso name. An unknown recurso is inserted as a new
    ''' process under Modulo with the next ID, and the call returns False. A known recurso returns
    ''' True only when a permissao row links its code to the current user. The denial message
    ''' appears on every False outside the catch path, which returns False after mostrarErro.
    ''' </summary>
    Function possuiPermissao(ByRef Modulo As String, ByRef recurso As String) As Boolean
        Dim rs_permissao As DbDataReader = Nothing
        possuiPermissao = False
        Try
            ' Single quotes are doubled so names containing apostrophes still form valid SQL
            ' string literals.
            rs_permissao = selecionarSQL("select * from processo where cnome = '" & Replace(recurso, "'", "''") & "'")
            If rs_permissao.Read = False Then
                rs_permissao.Close()
                executarSQL("insert into processo values (" & nextId("processo") & ",'" & Replace(recurso, "'", "''") & "','" & Replace(Modulo, "'", "''") & "')")
            Else
                Dim codigoProcesso As String
                ' The process code is copied out before Close, because the reader's columns cannot
                ' be read after it is closed.
                codigoProcesso = rs_permissao("nCodigo").ToString
                rs_permissao.Close()
                rs_permissao = selecionarSQL("select * from permissao where nfuncionario = " & ModuloValidacoes.user.nCodigo & " and nprocesso = " & codigoProcesso)
                If rs_permissao.Read = True Then possuiPermissao = True
                rs_permissao.Close()
            End If
            If possuiPermissao = False Then
                MsgBox("Você não possui permissão para esta opção." & vbNewLine & "Módulo: " & Modulo & vbNewLine & "Recurso: " & recurso, vbInformation, "Controle de lojas")
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If rs_permissao IsNot Nothing Then rs_permissao.Close()
            possuiPermissao = False
        End Try
    End Function
    ''' <summary>
    ''' Uses exact string equality, so "1" against "1" warns and returns True, while "01" against
    ''' "1" returns False with no message.
    ''' </summary>
    Function estaProtegido(ByRef codigoInformado As String, ByRef codigoRestrito As String) As Boolean
        If codigoInformado = codigoRestrito Then
            MsgBox("Esse registro não pode ser excluído pois é utilizado internamente pelo sistema", MsgBoxStyle.Information, "Controle de lojas")
            estaProtegido = True
        Else
            estaProtegido = False
        End If
    End Function
    ''' <summary>
    ''' Meant for KeyPress handlers. Enter (13) is swallowed and replaced by a Tab, so focus moves
    ''' to the next control. The apostrophe (39) is discarded outright.
    ''' </summary>
    Sub tratarTeclas(ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Select Case Asc(eventArgs.KeyChar)
            Case 13
                eventArgs.Handled = True
                SendKeys.Send("{tab}")
            Case 39
                eventArgs.Handled = True
        End Select
    End Sub
    ''' <summary>
    ''' tipo_tratamento chooses which keys are accepted. Backspace (8) and digits (48 to 57) pass in
    ''' every mode. Any rejected key gets Handled = True, so it never reaches the box.
    ''' </summary>
    Sub tratarTextBox(ByRef textbox As TextBox, ByRef tipo_tratamento As Integer, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Select Case tipo_tratamento
            Case 1
                '1: tipo data
                Select Case Asc(eventArgs.KeyChar)
                    Case 8
                    Case 48 To 57
                        ' Builds dd/MM/yyyy while typing. When "15" is already present and another
                        ' digit is typed, "/" is appended first, so the result becomes "15/0". At
                        ' five characters a second "/" is added the same way. The caret is moved
                        ' past the separator so the keystroke, which is still unhandled, lands
                        ' after it.
                        If Len(textbox.Text) = 2 Then
                            textbox.Text = textbox.Text + "/"
                            textbox.SelectionStart = 4
                        End If
                        If Len(textbox.Text) = 5 Then
                            textbox.Text = textbox.Text + "/"
                            textbox.SelectionStart = 7
                        End If
                    Case Else
                        eventArgs.Handled = True
                        Exit Sub
                End Select
            Case 2
                '2-> reais/centavos
                Select Case Asc(eventArgs.KeyChar)
                    Case 8
                    Case 48 To 57
                    ' 44 is the comma, accepted as the decimal separator for reais.
                    Case 44
                    Case Else
                        eventArgs.Handled = True
                        Exit Sub
                End Select
            Case 3
                '3->numero campo CNH
                Select Case Asc(eventArgs.KeyChar)
                    Case 8
                    Case 48 To 57
                    Case Else
                        eventArgs.Handled = True
                        Exit Sub
                End Select
            Case 4
                '4->numerico com -
                Select Case Asc(eventArgs.KeyChar)
                    Case 8
                    Case 48 To 57
                    ' Mode 4 also accepts the minus sign (45) alongside digits and the comma.
                    Case 44
                    Case 45
                    Case Else
                        eventArgs.Handled = True
                        Exit Sub
                End Select
            Case 5
                '5->Tempo
                Select Case Asc(eventArgs.KeyChar)
                    Case 8
                    Case 48 To 57
                        ' Same separator logic as the date mode, but with ":" to build an hh:mm:ss
                        ' shape.
                        If Len(textbox.Text) = 2 Then
                            textbox.Text = textbox.Text + ":"
                            textbox.SelectionStart = 4
                        End If
                        If Len(textbox.Text) = 5 Then
                            textbox.Text = textbox.Text + ":"
                            textbox.SelectionStart = 7
                        End If
                    Case Else
                        eventArgs.Handled = True
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Focus-leave counterpart of tratarTextBox, using the same tipo_tratamento codes. Text that
    ''' fails its check is cleared silently rather than reported.
    ''' </summary>
    Sub trata_saida_foco(ByRef textbox As TextBox, ByRef tipo_tratamento As Integer)
        Select Case tipo_tratamento
            Case 1
                '1 trata date
                If textbox.Text <> "" Then
                    ' Only trimmed lengths of 8 or 10 pass (two-digit or four-digit year forms),
                    ' and the value is then rewritten as dd/MM/yyyy. IsDate and CDate follow the
                    ' current culture.
                    If IsDate(textbox.Text) And (Len(Trim(textbox.Text)) = 8 Or Len(Trim(textbox.Text)) = 10) Then
                        textbox.Text = Format(CDate(textbox.Text), "dd/MM/yyyy")
                    Else
                        textbox.Text = ""
                    End If
                End If
            Case 2
                '2 trata reais e centavos
                If IsNumeric(textbox.Text) Then
                    ' Numeric text is rewritten with the named "currency" format. Anything else,
                    ' including empty text, is cleared.
                    textbox.Text = Format(textbox.Text, "currency")
                Else
                    textbox.Text = ""
                End If
            Case 3
                '3->numero campo JH
                If IsNumeric(textbox.Text) = False Then
                    textbox.Text = ""
                End If
            Case 4
                '4->numerico com -
                If IsNumeric(textbox.Text) = False Then
                    textbox.Text = ""
                End If
            Case 5
                If textbox.Text <> "" Then
                    ' Only eight-character values shaped like hh:mm:ss pass. A five-character
                    ' "hh:mm" entry is cleared.
                    If IsDate(textbox.Text) And Len(Trim(textbox.Text)) = 8 Then
                        textbox.Text = Format(CDate(textbox.Text), "HH:mm:ss")
                    Else
                        textbox.Text = ""
                    End If
                End If
        End Select
    End Sub
    Function validarCNPJ(ByVal CNPJ As String) As Boolean
        ' Separators are stripped first, so formatted and bare numbers are checked the same way.
        CNPJ = Replace(CNPJ, ".", "")
        CNPJ = Replace(CNPJ, ",", "")
        CNPJ = Replace(CNPJ, "/", "")
        CNPJ = Replace(CNPJ, "-", "")

        ' An eight-digit value takes a Luhn-style path over digits 1 to 7. Odd positions are
        ' doubled, two-digit products add their digits, and the check digit tops the sum up to a
        ' multiple of 10. For 1234567x the terms are 2+2+6+4+1+6+5 = 26, so the eighth digit must
        ' be 4. Val > 0 rejects all-zero input.
        If Len(CNPJ) = 8 And Val(CNPJ) > 0 Then
            Dim i As Double
            Dim Parcial As Double
            Dim DVInformado As Double
            Dim Codigo As Integer
            Parcial = 0
            i = 0
            DVInformado = 0
            Codigo = 1
            For k = 1 To 7
                Parcial = Val(Mid(CNPJ, k, 1))
                If Codigo Mod 2 <> 0 Then
                    Parcial = Parcial * 2
                End If
                If Parcial > 9 Then
                    i = i + (Int(Parcial / 10) + Parcial Mod 10)
                Else
                    i = i + Parcial
                End If
                Codigo = Codigo + 1
            Next
            DVInformado = IIf(i Mod 10 <> 0, 10 - i Mod 10, 0)
            If DVInformado = Val(Mid(CNPJ, 8, 1)) Then
                validarCNPJ = True
            Else
                validarCNPJ = False
            End If
        ElseIf Len(CNPJ) = 14 And Val(CNPJ) > 0 Then
            Dim Soma As Double
            Dim Codigo As Integer
            Dim Digito1, Digito2, Peso As Double
            Soma = 0
            Codigo = 0
            Digito1 = 0
            Digito2 = 0
            Peso = 5
            For Codigo = 1 To 12
                Soma = Soma + (Val(Mid(CNPJ, Codigo, 1)) * Peso)
                ' The weight counts down to 2 and then wraps back to 9.
                Peso = IIf(Peso > 2, Peso - 1, 9)
            Next
            Soma = Soma Mod 11
            Digito1 = IIf(Soma > 1, 11 - Soma, 0)
            Soma = 0
            Codigo = 0
            Peso = 6
            For Codigo = 1 To 13
                Soma = Soma + (Val(Mid(CNPJ, Codigo, 1)) * Peso)
                Peso = IIf(Peso > 2, Peso - 1, 9)
            Next
            Soma = Soma Mod 11
            Digito2 = IIf(Soma > 1, 11 - Soma, 0)
            If Digito1 = Val(Mid(CNPJ, 13, 1)) And Digito2 = Val(Mid(CNPJ, 14, 1)) Then
                validarCNPJ = True
            Else
                validarCNPJ = False
            End If
        Else
            validarCNPJ = False
        End If
    End Function
    Function validarCPF(ByVal CPF As String) As Boolean
        CPF = Replace(CPF, ".", "")
        CPF = Replace(CPF, ",", "")
        CPF = Replace(CPF, "/", "")
        CPF = Replace(CPF, "-", "")

        ' Exactly 11 characters must remain after the separators are stripped.
        If Len(CPF) <> 11 Then
            validarCPF = False
        Else
            Dim soma1, dvCPF As Double
            soma1 = 0
            ' Digits 1 to 9 are weighted 10 down to 2.
            For c = 1 To 9
                soma1 = soma1 + (Val(Mid(CPF, c, 1))) * (11 - c)
            Next c
            ' soma1 - Int(soma1 / 11) * 11 is soma1 mod 11, so the digit is 11 minus the
            ' remainder. Results 10 and 11 (remainders 1 and 0) become 0. A sum of 200 leaves 2,
            ' giving 9.
            dvCPF = 11 - (soma1 - (Int(soma1 / 11) * 11))
            If dvCPF = 10 Or dvCPF = 11 Then
                dvCPF = 0
            End If
            ' The second digit is checked only when the first one matches. It uses weights 11 down
            ' to 2 over digits 1 to 10.
            If dvCPF <> Val(Mid(CPF, 10, 1)) Then
                validarCPF = False
            Else
                soma1 = 0
                For c = 1 To 10
                    soma1 = soma1 + (Val(Mid(CPF, c, 1))) * (12 - c)
                Next c
                dvCPF = 11 - (soma1 - (Int(soma1 / 11) * 11))
                If dvCPF = 10 Or dvCPF = 11 Then
                    dvCPF = 0
                End If
                If dvCPF <> Val(Mid(CPF, 11, 1)) Then
                    validarCPF = False
                Else
                    validarCPF = True
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Walks the control tree depth-first, and a TextBox whose Tag is "*" with blank or whitespace
    ''' text fails the whole check. The walk stops at the first failure, so the message appears
    ''' once. Only non-TextBox controls that have children are descended into.
    ''' </summary>
    Function validacao(ByVal control As Control) As Boolean
        validacao = True
        For Each item As Control In control.Controls
            If TypeOf item Is TextBox Then
                With CType(item, TextBox)
                    If Not IsNothing(.Tag) AndAlso (.Tag.ToString = "*" And .Text.Trim = "") Then
                        MsgBox("Verifique se os campos obrigatórios foram preenchidos corretamente!", MsgBoxStyle.Information, "GarmeMex")
                        validacao = False
                        Exit Function
                    End If
                End With
            Else
                If item.Controls.Count > 0 Then
                    ' The failing child has already shown the message, so this level only returns
                    ' False.
                    If validacao(item) = False Then
                        validacao = False
                        Exit Function
                    End If
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Pads the grid with blank rows until it has linhas rows; 3 rows with linhas 10 gets 7 more. A
    ''' grid already longer is left alone, and a grid with no columns gets nothing.
    ''' </summary>
    Sub criarLinhasBranco(ByVal Grid As DataGridView, ByVal linhas As Integer)
        If Grid.Rows.Count <= linhas Then
            Dim ni As Integer
            Dim array(Grid.Columns.Count - 1) As String
            For ni = 0 To Grid.Columns.Count - 1
                array(ni) = ""
            Next ni
            If Grid.Columns.Count > 0 Then
                For ni = Grid.Rows.Count To linhas - 1
                    Grid.Rows.Add(array)
                Next ni
            End If
        End If
    End Sub
    ''' <summary>
    ''' An index past the end is clamped to the last row, so the grid needs at least one row.
    ''' Negative indexes are not adjusted.
    ''' </summary>
    Sub selecionarLinhaGrid(ByVal Grid As DataGridView, ByVal linha As Integer, ByVal coluna As Integer)
        If linha >= Grid.Rows.Count Then
            linha = Grid.Rows.Count - 1
        End If
        Grid.Rows(linha).Selected = True
        Grid.CurrentCell = Grid.Rows(linha).Cells(coluna)
    End Sub
    Sub selecionarLinhaGrid(ByVal Grid As DataGridView, ByVal linha As Integer)
        selecionarLinhaGrid(Grid, linha, 0)
    End Sub
    ''' <summary>
    ''' Returns max(ncodigo)+1 as text, or "1" when the table is empty and max is null. Errors are
    ''' shown and then rethrown, so a caller such as possuiPermissao never builds its insert without
    ''' an ID.
    ''' </summary>
    Function nextId(ByRef nomeDaTabela As String) As String
        Dim rs As DbDataReader = Nothing
        Try
            rs = selecionarSQL("select max(ncodigo) + 1 as codigo from " & nomeDaTabela)
            rs.Read()
            If IsDBNull(rs("codigo")) Then
                nextId = "1"
            Else
                nextId = rs("codigo").ToString
            End If
            rs.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Turns a date string parsed with the current culture into yyyy-MM-dd text for SQL literals.
    ''' Nothing or blank input returns "".
    ''' </summary>
    Function CvDataFB(ByVal data As String) As String
        If Not IsNothing(data) And Trim(data) <> "" Then
            CvDataFB = Format(CDate(data), "yyyy-MM-dd")
        Else
            CvDataFB = ""
        End If
    End Function
    Sub msgReg(ByVal text As TextBox)
        MsgBox("Registro não localizado!", 64, "Controle de lojas")
        If text.Visible = True Then
            text.Focus()
            text.SelectAll()
        End If
    End Sub
    Function exclui() As Boolean
        exclui = MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes
    End Function
    ''' <summary>
    ''' Messages containing "23503:" or "23505:" get a friendlier prompt (record in use, or record
    ''' already exists), and the original text is shown only on request. Other messages are shown as
    ''' they are. Every call also appends a timestamp and ex.ToString() to log.txt in the current
    ''' directory.
    ''' </summary>
    Sub mostrarErro(ByVal ex As Exception)
        Dim mensagem As String = ex.Message
        If mensagem.Contains("23503:") Then
            If MsgBox("Este registro já está sendo usado por outros registros e portanto não pode ser excluído! Deseja visualizar a mensagem original do banco de dados?", vbYesNo, "Controle de lojas") = MsgBoxResult.Yes Then MsgBox(mensagem, MsgBoxStyle.Information, "Controle de lojas")
        ElseIf mensagem.Contains("23505:") Then
            If MsgBox("Este registro já existe. Por favor verifique! Deseja visualizar a mensagem original do banco de dados?", vbYesNo, "Controle de lojas") = MsgBoxResult.Yes Then MsgBox(mensagem, MsgBoxStyle.Information, "Controle de lojas")
        Else
            MsgBox(mensagem, MsgBoxStyle.Information, "Controle de lojas")
        End If
        Dim sw As System.IO.StreamWriter = System.IO.File.AppendText(Environment.CurrentDirectory & "\log.txt")
        sw.WriteLine("Exceção ocorrida em: " & Now)
        sw.WriteLine(ex.ToString())
        sw.WriteLine()
        sw.Close()
    End Sub
    ''' <summary>
    ''' Recursively blanks every TextBox under control, descending through any container that has
    ''' children.
    ''' </summary>
    Sub Limpa_Text(ByVal control As Control)
        For Each item As Control In control.Controls
            If TypeOf item Is TextBox Then
                CType(item, TextBox).Text = ""
            Else
                If item.Controls.Count > 0 Then
                    Limpa_Text(item)
                End If
            End If
        Next
    End Sub
    Function dataAtual() As String
        Return Format(Today, "dd/MM/yyyy")
    End Function
    Function formatarData(ByVal data As String) As String
        Return formatarData(data, "dd/MM/yyyy")
    End Function
    ''' <summary>
    ''' Text that is not a date is returned unchanged, so callers can pass empty or already
    ''' formatted values through.
    ''' </summary>
    Function formatarData(ByVal data As String, ByVal padrao As String) As String
        If IsDate(data) Then
            formatarData = Format(CDate(data), padrao)
        Else
            formatarData = data
        End If
    End Function
    ''' <summary>
    ''' Allows a sale only when the client's status row has cvenda equal to "S"; otherwise the
    ''' status description is shown. A non-numeric code makes Long.Parse throw, and a client with no
    ''' row makes the column read fail. Both failures are shown and then rethrown.
    ''' </summary>
    Function valida_cliente(ByRef codigoCliente As String) As Boolean
        Dim rs As DbDataReader = Nothing
        Try
            rs = selecionarSQL("select cdescricao,cvenda from status,cliente where status.ncodigo = cliente.nsituacao and cliente.ncodigo  =" & Long.Parse(codigoCliente))
            rs.Read()
            Dim venda As String = rs("cvenda").ToString
            Dim descricao As String = rs("cdescricao").ToString
            rs.Close()
            If venda = "S" Then
                valida_cliente = True
            Else
                MsgBox("O status desse cliente está definido como " & descricao & " e por isso a venda não pode ser realizada!", vbInformation, "Controle de lojas")
                valida_cliente = False
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the authorized person exists for that client and nsituacao is neither
    ''' 1 nor 2. A missing row returns False without a message, and an exception returns False after
    ''' being shown.
    ''' </summary>
    Function analisarSituacaoAutorizado(ByVal codigoCliente As String, ByVal codigoAutorizado As String) As Boolean
        Dim rs As DbDataReader = Nothing
        Try
            analisarSituacaoAutorizado = False
            rs = selecionarSQL("select nsituacao from autorizado where ncodigo = " & Long.Parse(codigoAutorizado) & " and ncliente = " & Long.Parse(codigoCliente))
            If rs.Read = True Then
                If CInt(rs("nsituacao")) = 1 Or CInt(rs("nsituacao")) = 2 Then
                    MsgBox("Autorizado inativo ou bloqueado!", MsgBoxStyle.Information, "Controle de lojas")
                Else
                    analisarSituacaoAutorizado = True
                End If
            End If
            rs.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
            analisarSituacaoAutorizado = False
        End Try
    End Function
    ''' <summary>
    ''' Unlike nextId, returns the current maximum code, or "0" for an empty table. Errors are shown
    ''' and rethrown.
    ''' </summary>
    Function max(ByRef nomeDaTabela As String) As String
        Dim rs As DbDataReader = Nothing
        Try
            rs = selecionarSQL("select max(ncodigo) as codigo from " & nomeDaTabela)
            If rs.Read() AndAlso Not IsDBNull(rs("codigo")) Then
                max = rs("codigo").ToString
            Else
                max = "0"
            End If
            rs.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Adds the account numbers of active bank accounts in code order and selects the first one if
    ''' any exist. Existing items are not cleared, so repeated calls add duplicates.
    ''' </summary>
    Sub preencheConta(ByRef combo As ComboBox)
        Dim rs As DbDataReader = Nothing
        Try
            rs = selecionarSQL("select * from conta_bancaria where nativo = 1 order by ncodigo")
            While rs.Read
                combo.Items.Add(rs("cnumero_conta"))
            End While
            If combo.Items.Count > 0 Then combo.SelectedIndex = 0
            rs.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with bank names, but no item is selected afterwards.
    ''' </summary>
    Sub preencheBanco(ByRef combo As ComboBox)
        Dim rs As DbDataReader = Nothing
        Try
            rs = selecionarSQL("select * from banco  order by ncodigo")
            While rs.Read
                combo.Items.Add(rs("cNome"))
            End While
            rs.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
        End Try
    End Sub
    Sub preenche_combo(ByRef combo As ComboBox)
        Dim rs As DbDataReader = Nothing
        Try
            rs = selecionarSQL("select * from forma_pagto order by ncodigo")
            While rs.Read
                ' rs!cdescricao is the bang form of rs("cdescricao").
                combo.Items.Add(rs!cdescricao)
            End While
            If combo.Items.Count > 0 Then combo.SelectedIndex = 0
            rs.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sums the column from the top until the first blank cell; values 10, 20, "", 5 give 30. Any
    ''' exception, such as a cell whose Value is Nothing or holds non-numeric text, makes the whole
    ''' result 0.
    ''' </summary>
    Function somarGrid(ByRef Grid As DataGridView, ByRef coluna As Integer) As Double
        Try
            somarGrid = 0.0
            For ni As Integer = 0 To Grid.Rows.Count - 1
                If Grid.Rows(ni).Cells(coluna).Value.ToString = "" Then
                    Exit For
                Else
                    somarGrid += CDbl(Grid.Rows(ni).Cells(coluna).Value)
                End If
            Next ni
        Catch ex As Exception
            somarGrid = 0.0
        End Try
    End Function
    ''' <summary>
    ''' Shows the password form modally, reads senha after the form closes, then disposes it. An
    ''' empty password returns False with no message. Otherwise the trimmed password is compared
    ''' case-insensitively with cvalor of the config row whose ncodigo is 24.
    ''' </summary>
    Function verificaSenhaManutencao() As Boolean
        Dim rs As DbDataReader = Nothing
        verificaSenhaManutencao = False
        Try
            FrmSolicitaSenha.ShowDialog()
            Dim senha As String = FrmSolicitaSenha.senha
            FrmSolicitaSenha.Dispose()
            If Len(senha) > 0 Then
                rs = selecionarSQL("select * from config where ncodigo = 24 and upper(cvalor) = upper('" & Replace(Trim(senha), "'", "''") & "')")
                If rs.Read = True Then
                    verificaSenhaManutencao = True
                Else
                    MsgBox("Senha inválida!", MsgBoxStyle.Information, "Controle de lojas")
                    verificaSenhaManutencao = False
                End If
                rs.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If rs IsNot Nothing Then rs.Close()
            verificaSenhaManutencao = False
        End Try
    End Function
    ''' <summary>
    ''' Adds installment rows holding "n/total", due date, value and two blank columns. "A VISTA" in
    ''' any letter case gives one row due today for the full value. Any other text is split on "\",
    ''' and each part is either "Entrada" (due today) or a number of days added to data_base. The
    ''' grid must start empty, because the adjustment below reads rows from index 0.
    ''' </summary>
    Sub parcelamentoGrid(ByRef formaPagto As String, ByRef valor As String, ByRef data_base As String, ByRef Grid As DataGridView)
        If Not IsNothing(formaPagto) And IsNumeric(valor) And IsDate(data_base) Then
            Dim vetor() As String, j As String
            If UCase(formaPagto) = "A VISTA" Then
                Dim resp(5) As String
                resp(0) = "1/1"
                resp(1) = dataAtual()
                resp(2) = FormatCurrency(valor)
                resp(3) = ""
                resp(4) = ""
                Grid.Rows.Add(resp)
            Else
                vetor = Split(formaPagto, "\")
                For ni = 0 To vetor.Length - 1
                    Dim resp(5) As String
                    j = Trim(vetor(ni))
                    resp(0) = CStr(ni + 1) & "/" & vetor.Length
                    If j = "Entrada" Then
                        resp(1) = dataAtual()
                    Else
                        resp(1) = formatarData(CDate(data_base).AddDays(j).ToString)
                    End If
                    ' Each installment gets an equal share of the total, and FormatCurrency rounds
                    ' it to two decimals.
                    resp(2) = FormatCurrency(CDbl(valor) / vetor.Length)
                    resp(3) = ""
                    resp(4) = ""
                    Grid.Rows.Add(resp)
                Next
                ' The rounding remainder moves to the first installment. For 100 split three ways,
                ' rows 2 and 3 hold 33.33, so the first becomes 100 - 66.66 = 33.34.
                Dim soma As Double = 0.0
                For ni = 1 To vetor.Length - 1
                    soma += CDbl(Grid.Rows(ni).Cells(2).Value)
                Next
                Grid.Rows(0).Cells(2).Value = FormatCurrency(valor - soma)
            End If
        Else
            MsgBox("Os dados informados para o parcelamento estão incorretos!", MsgBoxStyle.Information, "Crcp")
        End If
    End Sub
    ''' <summary>
    ''' Overlays the editor on the current cell. The cell rectangle is relative to the grid, so
    ''' adding the grid's Top and Left places it in the parent's coordinates, one pixel smaller than
    ''' the cell. The current cell's Value must not be Nothing.
    ''' </summary>
    Sub editarCelula(ByRef Grid1 As DataGridView, ByRef control As TextBox)
        Dim cell As Rectangle = Grid1.GetCellDisplayRectangle(Grid1.CurrentCell.ColumnIndex, Grid1.CurrentRow.Index, False)
        control.Visible = True
        control.AutoSize = False
        control.Top = cell.Top + Grid1.Top
        control.Left = cell.Left + Grid1.Left
        control.Height = cell.Height - 1
        control.Width = cell.Width - 1
        control.Text = Grid1.CurrentCell.Value.ToString
        control.Focus()
    End Sub
    ''' <summary>
    ''' ListBox variant of the same overlay; setting Text selects the item whose text matches the
    ''' cell value.
    ''' </summary>
    Sub editarCelula(ByRef Grid1 As DataGridView, ByRef control As ListBox)
        Dim cell As Rectangle = Grid1.GetCellDisplayRectangle(Grid1.CurrentCell.ColumnIndex, Grid1.CurrentRow.Index, False)
        control.Visible = True
        control.AutoSize = False
        control.Top = cell.Top + Grid1.Top
        control.Left = cell.Left + Grid1.Left
        control.Height = cell.Height - 1
        control.Width = cell.Width - 1
        control.Text = Grid1.CurrentCell.Value.ToString
        control.Focus()
    End Sub
    ''' <summary>
    ''' Round-trips the value through Double, then swaps commas for dots to form a SQL numeric
    ''' literal; under a comma-decimal culture "12,5" becomes "12.5".
    ''' </summary>
    Function CvMoedaFB(ByVal valor As String) As String
        valor = CStr(CDbl(valor))
        CvMoedaFB = Replace(valor, ",", ".")
    End Function
    Sub LimparTabelaTemp()
        ' Removes every row from temp.
        executarSQL("delete from temp")
    End Sub

    Sub gravarArquivoConfiguracao()
        ' CreateText overwrites any existing config.ini in the current directory. The photo-path
        ' and background-colour sections each end with an [End ...] line.
        Dim sw As System.IO.StreamWriter = System.IO.File.CreateText(Environment.CurrentDirectory & "\config.ini")
        sw.WriteLine("[Path foto]")
        sw.WriteLine("Path=" & ModuloInicial.caminhoFotoSistema)
        sw.WriteLine("[End path]")
        sw.WriteLine("[Cor fundo]")
        sw.WriteLine("RGB=" & rgbPlanoFundo)
        sw.WriteLine("[End Cor fundo]")
        sw.Close()
    End Sub
    Sub CentralizaForm(ByRef frm As Form)
        ' Centres the form on the primary screen. The / operator yields a Double that is rounded
        ' on assignment: a screen height of 1080 and a form height of 500 give a Top of 290.
        frm.Top = (Screen.PrimaryScreen.Bounds.Height - frm.Height) / 2
        frm.Left = (Screen.PrimaryScreen.Bounds.Width - frm.Width) / 2
    End Sub
    ''' <summary>
    ''' Keeps every character that Char.IsNumber accepts, so "12.345-6" becomes "123456";
    ''' Char.IsNumber also accepts non-ASCII numeric characters.
    ''' </summary>
    Function extrairNumeros(ByVal texto As String) As String
        Dim resultado As String = ""
        For ni As Integer = 0 To texto.Length - 1
            If Char.IsNumber(texto(ni)) Then
                resultado += texto(ni)
            End If
        Next
        extrairNumeros = resultado
    End Function
    ''' <summary>
    ''' Returns the MD5 of the UTF-8 bytes as 32 lowercase hex characters with no dashes.
    ''' </summary>
    Function getCodigoMD5(ByVal texto As String) As String
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim hash As String = String.Empty
        Dim buffer As Byte() = md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(texto))
        md5.Clear()
        Return System.BitConverter.ToString(buffer).Replace("-", String.Empty).ToLower
    End Function
    ''' <summary>
    ''' Splits text shaped "name=value:rest" at the first "=" and the first ":", so "a=b:c" returns
    ''' "a", "b", "c", and the fourth slot stays Nothing. Both characters must be present with ":"
    ''' after "=", or Substring throws.
    ''' </summary>
    Function extrairURL(ByVal url As String) As String()
        Dim resultado(3) As String
        Dim ni As Integer = url.IndexOf("=")
        resultado(0) = url.Substring(0, ni)
        ni = ni + 1
        Dim nx As Integer = url.IndexOf(":")
        resultado(1) = url.Substring(ni, nx - ni)
        resultado(2) = url.Substring(nx + 1)
        extrairURL = resultado
    End Function
    ''' <summary>
    ''' True for the exact mask 00.000.000/0000-00 or for any 14-character text, digits or not;
    ''' empty text gives False. Check digits are left to validarCNPJ.
    ''' </summary>
    Function isCampoCNPJ(ByVal dados As String) As Boolean
        Dim expressao As New System.Text.RegularExpressions.Regex("^\d{2}\.\d{3}\.\d{3}\/\d{4}\-\d{2}$")
        If dados = "" Then
            isCampoCNPJ = False
        Else
            Return expressao.IsMatch(dados) OrElse dados.Length = 14
        End If
    End Function
    ''' <summary>
    ''' Same rule for the CPF mask 000.000.000-00 or any 11-character text.
    ''' </summary>
    Function isCampoCPF(ByVal dados As String) As Boolean
        Dim expressao As New System.Text.RegularExpressions.Regex("^\d{3}\.\d{3}\.\d{3}\-\d{2}$")
        If dados = "" Then
            isCampoCPF = False
        Else
            Return expressao.IsMatch(dados) OrElse dados.Length = 11
        End If
    End Function
    Function perguntarPorRecibo() As Boolean
        Return MsgBox("Deseja imprimir o recibo da baixa?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes
    End Function
End Module
