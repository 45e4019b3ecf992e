''' <summary>
''' Closes a sale paid in installments. On load it splits the payment condition into installment
''' rows in Grid1 and fills three pick lists from the database. The user then edits due dates,
''' amounts, paid status and payment details in place, using the Text1 and List1–List3 editors
''' overlaid on the grid. On confirmation, a chain of checks runs over the filled rows, stopping at
''' the first blank row. It then rewrites the sale's receivables and settles the rows marked "Paga".
''' The shared state is condicaoPagto, the FrmVendas fields, config and codigoCliente, which callers
''' must set before the form loads.
''' </summary>
Public Class FrmFechamentoVendaPrazo


    ''' <summary>
    ''' Client whose credit balance is checked by analisarCredito, used for the balance warning on
    ''' load and passed to analisarValorBaixa and realizarBaixa.
    ''' </summary>
    Public codigoCliente As String
    ''' <summary>
    ''' Holds the SQL text being built; each routine overwrites it before executing.
    ''' </summary>
    Private instrucaoSQL As String

    ''' <summary>
    ''' Appends one row per token of formaPagto, which is split on "\". "Entrada" is due today and
    ''' any other token is a day offset from data_base. Rows are read back from index 0, so Grid
    ''' must be empty on entry. Row cells are label "i/n", due date, amount, "Pendente" and four
    ''' blank payment fields. Example: valor 100 and "Entrada\30\60" give three rows labelled 1/3,
    ''' 2/3 and 3/3.
    ''' </summary>
    Private Sub parcelamento(ByRef formaPagto As String, ByRef valor As String, ByRef data_base As String, ByRef Grid As DataGridView)

        ' Any non-numeric value or invalid base date skips every row and only shows the message.
        If ((Not IsNothing(formaPagto)) And (IsNumeric(valor)) And IsDate(data_base)) Then
            Dim vParcelas() As String
            Dim aDocto(8) As String
            Dim y As Double
            vParcelas = Split(formaPagto, "\")

            For ni = 0 To vParcelas.Length - 1
                Dim condicao As String = Trim(vParcelas(ni))
                aDocto(0) = (ni + 1) & "/" & vParcelas.Length
                ' Token is trimmed for this comparison only; the offset branch converts the
                ' untrimmed token.
                If condicao = "Entrada" Then
                    aDocto(1) = dataAtual()
                Else
                    ' A due date that lands on Sunday is pulled back one day to Saturday.
                    If DateAdd(DateInterval.Day, CDbl(vParcelas(ni)), CDate(data_base)).DayOfWeek = DayOfWeek.Sunday Then
                        aDocto(1) = formatarData(DateAdd(DateInterval.Day, CInt(vParcelas(ni)) - 1, CDate(data_base)).ToString)
                    Else
                        aDocto(1) = formatarData(DateAdd(DateInterval.Day, CInt(vParcelas(ni)), CDate(data_base)).ToString)
                    End If
                End If

                ' Mode 0 splits evenly to cents and mode 1 drops the fraction when a share exceeds
                ' 1. Example: 100 over 3 gives 33.33 in mode 0 and 33 in mode 1.
                If config.tipoArredondamentoFechamentoVendaPrazo = 0 Then
                    aDocto(2) = FormatCurrency((CDbl(valor) / vParcelas.Length), 2)
                ElseIf config.tipoArredondamentoFechamentoVendaPrazo = 1 Then
                    If (CDbl(valor) / vParcelas.Length) > 1 Then
                        aDocto(2) = FormatCurrency(Decimal.Truncate(Decimal.Divide(valor, vParcelas.Length)), 2)
                    Else
                        aDocto(2) = FormatCurrency((CDbl(valor) / vParcelas.Length), 2)
                    End If
                End If

                aDocto(3) = "Pendente"
                aDocto(4) = ""
                aDocto(5) = ""
                aDocto(6) = ""
                aDocto(7) = ""
                Grid.Rows.Add(aDocto)
            Next
            ' Rows 2..n keep the rounded share, and the first row absorbs the remainder so the
            ' rows sum exactly to valor.
            y = 0
            For ni = 1 To (vParcelas.Length - 1)
                y = y + CDbl(Grid.Rows(ni).Cells(2).Value)
            Next
            ' Continuing the example: mode 0 gives 100 − 66.66 = 33.34 and mode 1 gives 100 − 66 =
            ' 34 for the first row.
            Grid.Rows.Item(0).Cells(2).Value = FormatCurrency((valor - y), 2)

        Else
            MsgBox("Os dados informados para o parcelamento estão incorretos!", MsgBoxStyle.Information, "Crcp")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Sets fixed header and cell alignment and widths for the eight grid columns.
    ''' </summary>
    Private Sub formata_Grid()


        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).Width = 64
        Grid1.Columns(1).Width = 75
        Grid1.Columns(2).Width = 81
        Grid1.Columns(3).Width = 73
        Grid1.Columns(4).Width = 122
        Grid1.Columns(5).Width = 88
        Grid1.Columns(6).Width = 114
        Grid1.Columns(7).Width = 94

        ' Resets the installment count and grid total; Load recomputes both after parcelamento.
        Text4.Text = 0
        Text6.Text = FormatCurrency(0, 2)

    End Sub

    ''' <summary>
    ''' Walks the filled rows paid with the credit payment form and draws each amount from a running
    ''' copy of the client's credit balance. Returns "ok", or a message when a row would take the
    ''' balance below zero. Example: balance 50 with two credit rows of 30 leaves 20 after the
    ''' first, and the second fails.
    ''' </summary>
    Private Function analisarCredito() As String
        Dim VSaldoCliente As Double
        VSaldoCliente = getSaldoCredorCliente(codigoCliente)
        analisarCredito = "ok"

        For ni = 0 To (Grid1.Rows.Count - 1)

            ' Blank padding rows follow the installments, so the first empty label ends the scan.
            If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                Exit For
            Else
                If Grid1.Rows.Item(ni).Cells(4).Value.ToString = config.formaDePagamentoCredito Then
                    If VSaldoCliente - CDbl(Grid1.Rows.Item(ni).Cells(2).Value) < 0 Then
                        analisarCredito = "O saldo credor do cliente não é suficiente para essa operação!"
                        Exit For
                    Else
                        VSaldoCliente = VSaldoCliente - CDbl(Grid1.Rows.Item(ni).Cells(2).Value)
                    End If
                End If
            End If

        Next


    End Function

    ''' <summary>
    ''' Reloads the user's parameters first, so the current discount permission applies.
    ''' </summary>
    Private Function analisarDescontos() As String

        analisarDescontos = "ok"
        carregarParametrosUsuario()
        ' When discounts are not allowed, the grid total (Text6) may not fall below the corrected
        ' sale value (Text8). Raising it is still accepted.
        If config.npermitir_desconto_venda = 0 Then
            If CDbl(Text6.Text) < CDbl(Text8.Text) Then
                analisarDescontos = "Não é permitido dar descontos no valor total da venda!"
            End If
        End If
    End Function
    ''' <summary>
    ''' A first row due today (an entrada) must be marked "Paga" before closing.
    ''' </summary>
    Private Function analisarPagtoPrimeiraParcela() As String

        analisarPagtoPrimeiraParcela = "ok"

        If Grid1.Rows.Item(0).Cells(1).Value.ToString = dataAtual() And Grid1.Rows.Item(0).Cells(3).Value.ToString() <> "Paga" Then
            analisarPagtoPrimeiraParcela = "Por favor informe os dados do pagamento da parcela de entrada!"

        End If

    End Function
    ''' <summary>
    ''' Each filled row marked "Paga" must have a payment form in column 4.
    ''' </summary>
    Private Function analisarDadosPagto() As String

        analisarDadosPagto = "ok"

        For ni = 0 To (Grid1.Rows.Count - 1)

            If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                Exit For
            Else
                ' AndAlso keeps column 4 from being read for rows that are not paid.
                If Grid1.Rows.Item(ni).Cells(3).Value.ToString() = "Paga" AndAlso Grid1.Rows.Item(ni).Cells(4).Value.ToString() = "" Then
                    analisarDadosPagto = "Os dados informados para o fechamento estão incorretos. Por favor verifique!"
                    Exit For
                End If
            End If

        Next


    End Function
    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first that doesn't return "ok". That
    ''' message is shown and False returned.
    ''' </summary>
    Private Function analisa_fechamento() As Boolean

        Dim statusCritica As String
        ' Dates are checked first, because CmdOk later converts each due date with CDate and
        ' CvDataFB.
        statusCritica = analisarDatasVencimento()
        If statusCritica = "ok" Then
            statusCritica = analisarDadosPagto()
            If statusCritica = "ok" Then
                statusCritica = analisarPagtoPrimeiraParcela()
                If statusCritica = "ok" Then
                    statusCritica = analisarDescontos()
                    If statusCritica = "ok" Then
                        statusCritica = analisarCredito()
                    End If
                End If
            End If
        End If


        If statusCritica = "ok" Then
            analisa_fechamento = True
        Else
            MsgBox(statusCritica, MsgBoxStyle.Information, "Controle de lojas")
            analisa_fechamento = False
        End If

    End Function

    ''' <summary>
    ''' Accepts only rows whose column 1 parses as a date; the message numbers installments from 1.
    ''' </summary>
    Private Function analisarDatasVencimento() As String

        analisarDatasVencimento = "ok"

        For ni = 0 To (Grid1.Rows.Count - 1)

            If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                Exit For
            Else
                If Not IsDate(Grid1.Rows.Item(ni).Cells(1).Value) Then
                    analisarDatasVencimento = "O vencimento informado para a parcela " & ni + 1 & " não é válido. Por favor verifique!"
                    Exit For
                End If
            End If

        Next


    End Function

    ''' <summary>
    ''' Fills List1 with every payment form, sorted by description, and selects the first entry.
    ''' </summary>
    Private Sub preeche_list1()

        Dim rsP As System.Data.Common.DbDataReader = Nothing
        Try
            instrucaoSQL = "select * from forma_pagto order by cdescricao"
            rsP = selecionarSQL(instrucaoSQL)
            While rsP.Read()
                List1.Items.Add(rsP.Item("cdescricao"))
            End While
            rsP.Close()
            List1.SelectedIndex = 0
        Catch ex As Exception
            mostrarErro(ex)
            ' The reader is closed on the error path as well as on success.
            If Not rsP Is Nothing Then
                rsP.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Fills List2 with banks whose code exceeds 1, sorted by name, selecting the first only when
    ''' one exists.
    ''' </summary>
    Private Sub preeche_list2()

        Dim rsP As System.Data.Common.DbDataReader = Nothing
        Try
            instrucaoSQL = "select * from banco where ncodigo > 1 order by cnome"
            rsP = selecionarSQL(instrucaoSQL)

            While rsP.Read()
                List2.Items.Add(rsP.Item("cNome"))
            End While
            rsP.Close()
            If List2.Items.Count > 0 Then
                List2.SelectedIndex = 0
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If Not rsP Is Nothing Then
                rsP.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Fills List3 with the account numbers of active bank accounts in code order.
    ''' </summary>
    Private Sub preeche_list3()

        Dim rsP As System.Data.Common.DbDataReader = Nothing
        Try
            instrucaoSQL = "select * from conta_bancaria where nativo = 1 order by ncodigo"
            rsP = selecionarSQL(instrucaoSQL)
            While rsP.Read()
                List3.Items.Add(rsP.Item("cnumero_conta"))

            End While
            rsP.Close()
            If List3.Items.Count > 0 Then
                List3.SelectedIndex = 0
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If Not rsP Is Nothing Then
                rsP.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' After confirmation and a passing analisa_fechamento, marks the sale closed and replaces its
    ''' receivables with one per filled row. It settles the rows marked "Paga", recomputes the sale
    ''' total and flags FrmVendas before closing. Any exception is shown through mostrarErro.
    ''' </summary>
    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try

            If MsgBox("Confirma o fechamento desta venda?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                If analisa_fechamento() Then
                    Dim vencimento, data, valor, situacao, codigoFuncionario As String
                    Dim baixa As Short
                    Dim nativo As String
                    Dim numeroDOC As String

                    If FrmVendas.Text17.Text <> "" Then
                        codigoFuncionario = FrmVendas.Text17.Text
                    Else
                        ' The literal Null is spliced unquoted into the insert, so the receivable
                        ' gets no employee.
                        codigoFuncionario = "Null"
                    End If

                    cRetorno = FrmVendas.Text14.Text ' guarda o codigo da venda
                    numeroDOC = FrmVendas.Label8.Text
                    ' Closes the sale as type 'V' with its document number and the chosen
                    ' condition code.
                    instrucaoSQL = "update venda set ctipo = 'V',cnumero = '" & numeroDOC & "',ncondicao = " & condicaoPagto.codigo & " where ncodigo = " & FrmVendas.Text14.Text
                    executarSQL(instrucaoSQL)
                    ' Existing receivables for this sale are cleared first, so closing it again
                    ' does not duplicate them.
                    removerContasReceberDaVenda(FrmVendas.Text14.Text)
                    ' Stamps the sale date as the last sale for every employee with an item on
                    ' this sale.
                    instrucaoSQL = "update funcionario set dultima_venda = '" & CvDataFB(FrmVendas.dataVenda) & "' where ncodigo in (select distinct nfuncionario from item_da_venda where nvenda = " & FrmVendas.Text14.Text & " )"
                    executarSQL(instrucaoSQL)
                    instrucaoSQL = "update cliente set ddata_ultima_compra = '" & CvDataFB(FrmVendas.dataVenda) & "' where ncodigo = " & FrmVendas.Text4.Text
                    executarSQL(instrucaoSQL)

                    ' Base timestamp for settlements: the sale date plus the current time of day.
                    nativo = FrmVendas.dataVenda & " " & TimeOfDay

                    For ni = 0 To (Grid1.Rows.Count - 1)
                        If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                            Exit For
                        Else
                            Dim codigoConta As String = nextId("conta_receber")
                            ' One receivable per installment. The amount appears twice, alongside
                            ' the due date, client, sale code, employee and sale date.
                            instrucaoSQL = "insert into conta_receber values(" & codigoConta & "," & FrmVendas.Text14.Text & ",'" & Grid1.Rows.Item(ni).Cells(0).Value.ToString & "'," & CvMoedaFB(Grid1.Rows.Item(ni).Cells(2).Value.ToString) & ",0,'" & CvDataFB(Grid1.Rows.Item(ni).Cells(1).Value.ToString) & "',0,''," & _
                                CvMoedaFB(Grid1.Rows.Item(ni).Cells(2).Value.ToString) & "," & FrmVendas.Text4.Text & ",'" & FrmVendas.Text14.Text & "'," & codigoFuncionario & ",'" & CvDataFB(FrmVendas.dataVenda) & "',null)"
                            executarSQL(instrucaoSQL)
                            If Grid1.Rows.Item(ni).Cells(3).Value.ToString = "Paga" Then
                                ' Each paid row moves the timestamp one second forward, so
                                ' settlements from one closing never share a timestamp.
                                nativo = DateAdd(DateInterval.Second, 1, CDate(nativo))
                                nativo = CvDataFB(FormatDateTime(nativo, DateFormat.ShortDate)) & " " & FormatDateTime(nativo, DateFormat.LongTime)
                                data = CvDataFB(Today) & " " & TimeOfDay
                                vencimento = CvDataFB(Grid1.Rows.Item(ni).Cells(1).Value.ToString)
                                ' Situation 1 marks a due date of today or earlier, 0 a future
                                ' one.
                                situacao = IIf((CDate(Grid1.Rows.Item(ni).Cells(1).Value) <= Today), 1, 0).ToString
                                valor = Grid1.Rows.Item(ni).Cells(2).Value.ToString
                                baixa = 0
                                ' For credit payments the settled amount comes from
                                ' analisarValorBaixa. The flag stays 0 when that covers the
                                ' installment and becomes 1 when it covers less.
                                If Grid1.Rows.Item(ni).Cells(4).Value.ToString = config.formaDePagamentoCredito Then
                                    valor = analisarValorBaixa(codigoCliente, CDbl(Grid1.Rows.Item(ni).Cells(2).Value))
                                    If CDbl(valor) >= CDbl(Grid1.Rows.Item(ni).Cells(2).Value) Then
                                        baixa = 0
                                    Else
                                        baixa = 1
                                    End If
                                End If
                                realizarBaixa(codigoCliente, codigoConta, valor, Grid1.Rows.Item(ni).Cells(2).Value.ToString, nativo, baixa, Grid1.Rows.Item(ni).Cells(4).Value.ToString, Grid1.Rows.Item(ni).Cells(7).Value.ToString, Grid1.Rows.Item(ni).Cells(6).Value.ToString, Grid1.Rows.Item(ni).Cells(5).Value.ToString, vencimento, data, valor, situacao)
                            End If
                        End If
                    Next
                    ' Recomputes the stored sale total from the data just written; concluiuVenda
                    ' then tells FrmVendas that closing succeeded.
                    calcularTotalVenda(FrmVendas.Text14.Text)
                    FrmVendas.concluiuVenda = True
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmFechamentoVendaPrazo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F5 moves focus to OK without triggering it.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            CmdOk.Focus()
        End If


    End Sub
    ''' <summary>
    ''' Order matters here. formata_Grid resets the totals, the pick lists are loaded before any
    ''' cell editor can show them, and installments are built before totals and padding.
    ''' </summary>
    Private Sub FrmFechamentoVendaPrazo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        formata_Grid()
        CentralizaForm(Me)

        preeche_list1()
        preeche_list2()
        preeche_list3()

        ' Installments come from the selected condition's description and corrected value, based
        ' on the sale date.
        parcelamento(condicaoPagto.descricao, condicaoPagto.valorCorrigido, FrmVendas.dataVenda, Grid1)
        Text8.Text = FormatCurrency(condicaoPagto.valorCorrigido, -1)
        Text9.Text = condicaoPagto.correcao & "%"

        Text6.Text = FormatCurrency(somarGrid(Grid1, 2), 2)
        ' Counted before padding, so this is the number of installments.
        Text4.Text = Grid1.Rows.Count
        ' Pads the grid with blank rows; the other routines stop at the first of these.
        criarLinhasBranco(Grid1, 12)
        tratarSelecaoGrid()

        ' When the client has a credit balance, the credit payment form is preselected in List1.
        If avisoDeSaldoCredorDeCliente(codigoCliente, Label8, Image1) Then
            List1.Text = config.formaDePagamentoCredito
        End If


        Me.ActiveControl = CmdOk

    End Sub
    Private Sub Grid1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.Click
        tratarSelecaoGrid()
    End Sub

    ''' <summary>
    ''' Shows the weekday name of the current row's due date in Label7, capitalised, and clears it
    ''' for rows without a date.
    ''' </summary>
    Private Sub tratarSelecaoGrid()

        ' Under Mono the grid raises SelectionChanged while a row is still being added.
        If Grid1.CurrentRow Is Nothing OrElse Grid1.CurrentRow.Cells(1).Value Is Nothing Then Exit Sub
        If Grid1.CurrentRow.Cells(1).Value.ToString <> "" Then
            Label7.Text = StrConv(Format(CDate(Grid1.CurrentRow.Cells(1).Value.ToString), "dddd"), VbStrConv.ProperCase)
        Else
            Label7.Text = ""
        End If

    End Sub
    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick

        tratarCliqueGrid()

    End Sub

    ''' <summary>
    ''' Opens the editor that fits the clicked column. Columns 1–2 use Text1 on filled rows and
    ''' column 5 uses Text1 on paid rows. Column 3 toggles paid status, and columns 4, 6 and 7 open
    ''' List1, List2 and List3 on paid rows.
    ''' </summary>
    Private Sub tratarCliqueGrid()

        Dim col As Integer

        col = Grid1.CurrentCell.ColumnIndex
        ' The Or and And here evaluate both sides, so the column 0 and column 3 cells are read
        ' whatever the column.
        If ((col = 1 Or col = 2) And (Grid1.CurrentRow.Cells(0).Value.ToString <> "")) Or (col = 5 And Grid1.CurrentRow.Cells(3).Value.ToString = "Paga") Then

            editarCelula(Grid1, Text1)

        ElseIf col = 3 And (Grid1.CurrentRow.Cells(0).Value.ToString <> "") Then
            ' Turning a row back to "Pendente" clears its payment form and the values in columns 5
            ' and 6.
            If Grid1.CurrentRow.Cells(col).Value.ToString = "Paga" Then
                Grid1.CurrentRow.Cells(col).Value = "Pendente"
                Grid1.CurrentRow.Cells(4).Value = ""
                Grid1.CurrentRow.Cells(5).Value = ""
                Grid1.CurrentRow.Cells(6).Value = ""
            Else
                Grid1.CurrentRow.Cells(col).Value = "Paga"
            End If
        ElseIf col = 4 And Grid1.CurrentRow.Cells(3).Value.ToString = "Paga" Then

            editarCelula(Grid1, List1)

        ElseIf col = 6 And Grid1.CurrentRow.Cells(3).Value.ToString = "Paga" Then

            editarCelula(Grid1, List2)

        ElseIf col = 7 And Grid1.CurrentRow.Cells(3).Value.ToString = "Paga" Then

            editarCelula(Grid1, List3)

        End If

    End Sub

    ''' <summary>
    ''' Delete clears the payment fields in columns 4–6.
    ''' </summary>
    Private Sub Grid1_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        Dim col As Integer
        col = Grid1.CurrentCell.ColumnIndex
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And (col = 4 Or col = 5 Or col = 6) Then
            Grid1.CurrentRow.Cells(col).Value = ""
            Exit Sub
        End If
        ' Marking Enter handled keeps the grid from moving to the next row, so Grid1KeyPress can
        ' open the editor on the current cell.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            eventArgs.Handled = True

            Exit Sub
        End If
    End Sub
    Private Sub Grid1_RowColChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.SelectionChanged
        tratarSelecaoGrid()
    End Sub

    Private Sub Image2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image2.Click
        copiarPrimeiraParcela()
    End Sub

    Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
        copiarPrimeiraParcela()
    End Sub

    ''' <summary>
    ''' Fills each filled row from the row above, top to bottom, so the first row's status and
    ''' payment fields spread down the whole list.
    ''' </summary>
    Private Sub copiarPrimeiraParcela()
        For inty As Integer = 1 To Grid1.Rows.Count - 1 Step 1
            If Grid1.Rows(inty).Cells(0).Value.ToString = "" Then
                Exit For
            Else
                Grid1.Rows(inty).Cells(3).Value = Grid1.Rows(inty - 1).Cells(3).Value
                Grid1.Rows(inty).Cells(4).Value = Grid1.Rows(inty - 1).Cells(4).Value
                ' A numeric column 5 counts upward. Example: 100 in the first row gives 101, 102,
                ' … in the following rows.
                If IsNumeric(Grid1.Rows(inty - 1).Cells(5).Value) Then
                    Grid1.Rows(inty).Cells(5).Value = CDbl(Grid1.Rows(inty - 1).Cells(5).Value) + 1
                Else
                    Grid1.Rows(inty).Cells(5).Value = Grid1.Rows(inty - 1).Cells(5).Value
                End If

                Grid1.Rows(inty).Cells(6).Value = Grid1.Rows(inty - 1).Cells(6).Value
                Grid1.Rows(inty).Cells(7).Value = Grid1.Rows(inty - 1).Cells(7).Value

            End If
        Next
    End Sub

    Private Sub List1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.DoubleClick

        aceitarSelecaoList1()

    End Sub
    Private Sub List1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles List1.KeyPress

        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            aceitarSelecaoList1()
        End If

    End Sub
    ''' <summary>
    ''' Writes the chosen payment form into the current cell, hides the list and returns focus to
    ''' the grid.
    ''' </summary>
    Private Sub aceitarSelecaoList1()
        Grid1.CurrentRow.Cells(Grid1.CurrentCell.ColumnIndex).Value = List1.Text
        List1.Visible = False
        Grid1.Focus()
    End Sub
    ''' <summary>
    ''' Leaving the list hides it without writing, which discards the choice.
    ''' </summary>
    Private Sub List1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.Leave
        List1.Visible = False
    End Sub
    Private Sub List2_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.DoubleClick
        aceitarSelecaoList2()
    End Sub

    Private Sub List2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles List2.KeyPress

        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            aceitarSelecaoList2()
        End If

    End Sub

    ''' <summary>
    ''' Writes the chosen bank into the current cell and returns focus to the grid.
    ''' </summary>
    Private Sub aceitarSelecaoList2()
        Grid1.CurrentRow.Cells(Grid1.CurrentCell.ColumnIndex).Value = List2.Text
        List2.Visible = False
        Grid1.Focus()
    End Sub

    Private Sub List2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.Leave

        List2.Visible = False

    End Sub

    ''' <summary>
    ''' Enter runs the exit handling for date or amount columns, writes the text into the current
    ''' cell and hides the editor. Other keys are filtered per column by tratarTextBox; column 5 has
    ''' no filter.
    ''' </summary>
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Dim col As Integer
        col = Grid1.CurrentCell.ColumnIndex
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            If col = 2 Then
                trata_saida_foco(Text1, 2)
            ElseIf col = 1 Then
                trata_saida_foco(Text1, 1)
            End If
            Grid1.CurrentRow.Cells(Grid1.CurrentCell.ColumnIndex).Value = Text1.Text
            Text1.Visible = False
            ' The grid total is recomputed after each edit, so analisarDescontos compares against
            ' current amounts.
            Text6.Text = FormatCurrency(somarGrid(Grid1, 2), -1)
            Grid1.Focus()
        Else
            If col = 2 Then
                tratarTextBox(Text1, 2, eventArgs)
            ElseIf col = 1 Then
                tratarTextBox(Text1, 1, eventArgs)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leaving the text editor hides it and drops any typed value not committed with Enter.
    ''' </summary>
    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        Text1.Visible = False
    End Sub

    Private Sub List3_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.DoubleClick
        aceitarSelecaoList3()
    End Sub
    Private Sub List3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles List3.KeyPress

        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            aceitarSelecaoList3()
        End If

    End Sub
    Private Sub List3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.Leave
        List3.Visible = False
    End Sub
    ''' <summary>
    ''' Writes the chosen account number into the current cell and returns focus to the grid.
    ''' </summary>
    Private Sub aceitarSelecaoList3()
        Grid1.CurrentRow.Cells(Grid1.CurrentCell.ColumnIndex).Value = List3.Text
        List3.Visible = False
        Grid1.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the grid opens the same editor as a double-click.
    ''' </summary>
    Private Sub Grid1KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grid1.KeyPress

        Dim KeyAscii As Integer = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            tratarCliqueGrid()
        End If
    End Sub
End Class
