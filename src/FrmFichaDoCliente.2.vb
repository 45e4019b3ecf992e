' Shows a customer's account card: the customer's header data and flags, open receivables with
' interest and a checkbox-style selection, payments already received, and the entry points for
' settling selected items. Load runs the steps in a fixed order. Customer data and the
' authorized-person list come first, then each grid is formatted and filled. The receivables query
' is rebuilt from shared fields: codigo_cliente, codigo_autorizado (an SQL fragment chosen in
' Combo3), cobrarJuros and percentualDeJuros. Selection flags in Grid1 column 1 feed
' totalizarSelecaoGridContasReceber, whose count and totals decide which settlement form Button1
' opens.
Imports Npgsql
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Partial Public Class FrmFichaDoCliente
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Reloads Grid2 with every payment record of the current customer, newest payment first, and
    ''' keeps a running count in Text9 and a running amount in Text10.
    ''' </summary>
    Sub mostrarContasRecebidas()
        ' Cleared first so the Catch block can tell whether a reader was opened and needs closing.
        readerContasRecebidas = Nothing
        Try
            ' The current row index is saved before the grid is cleared so the same position can
            ' be selected again after the reload; with no current row it falls back to 0.
            If Not Grid2.CurrentRow Is Nothing Then
                indice = Grid2.CurrentRow.Index
            Else
                indice = 0
            End If
            Grid2.Rows.Clear()
            Text9.Text = "0"
            Text10.Text = FormatCurrency(0)
            ' Each payment row is joined to its receivable, so a receivable paid in several
            ' partial payments yields one grid row per payment.
            instrucaoSQL = "select baixa_conta_receber.ncodigo,dvencimento,conta_receber.nvalor,cnumero,cparcela,nvalor_baixa,ctipo_baixa,ddata_baixa from conta_receber,baixa_conta_receber where baixa_conta_receber.nconta_receber = conta_receber.ncodigo and ncliente = " + codigo_cliente + " order by ddata_baixa desc"
            readerContasRecebidas = selecionarSQL(instrucaoSQL)
            While readerContasRecebidas.Read
                Dim valorBaixa As Double
                valorBaixa = readerContasRecebidas("nvalor_baixa")
                ' The cells are code, due date, original value, document number (blank when null),
                ' installment, amount paid, payment date, payment time, and "Integral" only when
                ' ctipo_baixa is "I" (anything else shows "Parcial").
                Dim row() As String = {readerContasRecebidas("nCodigo").ToString,
                                       formatarData(readerContasRecebidas("dvencimento").ToString),
                                       FormatCurrency(readerContasRecebidas("nvalor")),
                                       IIf(IsDBNull(readerContasRecebidas("cnumero")) = False, readerContasRecebidas("cnumero").ToString, "").ToString,
                                       readerContasRecebidas("cparcela").ToString,
                                       FormatCurrency(valorBaixa),
                                       formatarData(readerContasRecebidas("ddata_baixa").ToString),
                                       formatarData(readerContasRecebidas("ddata_baixa").ToString, "HH:mm:ss"),
                                       IIf(readerContasRecebidas("ctipo_baixa").ToString = "I", "Integral", "Parcial").ToString,
                                       Nothing}
                ' The total is kept as formatted currency text and parsed back with CDbl on each
                ' row, so the parse depends on the current culture matching FormatCurrency's
                ' output; e.g. "R$ 10,00" plus 5 becomes "R$ 15,00".
                Text10.Text = FormatCurrency(CDbl(Text10.Text) + valorBaixa)
                Text9.Text = CInt(Text9.Text) + 1
                Grid2.Rows.Add(row)
            End While
            readerContasRecebidas.Close()
            criarLinhasBranco(Grid2, 15)
            ' Passes the index saved above so the user stays on the row they had selected.
            selecionarLinhaGrid(Grid2, indice, 1)
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerContasRecebidas Is Nothing Then
                readerContasRecebidas.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets alignment and widths for Grid1 columns 1 to 12 (column 0, the record code, is left as
    ''' designed) and zeroes the selection totals shown in Text5, Text6 and Text7.
    ''' </summary>
    Private Sub formata_Grid_ContasReceber()
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(1).Width = 32 'baixado
        Grid1.Columns(2).Width = 62 'demissao
        Grid1.Columns(3).Width = 62 'vencimento
        Grid1.Columns(4).Width = 80 'valor original
        Grid1.Columns(5).Width = 80 'valor pago
        Grid1.Columns(6).Width = 82 'total sem juros
        Grid1.Columns(7).Width = 71 'juros
        Grid1.Columns(8).Width = 88 'total com juros
        Grid1.Columns(9).Width = 57 'cheque
        Grid1.Columns(10).Width = 54 'parcela
        ' The narrowest width hides the last-payment date column, but the column still holds the value.
        Grid1.Columns(11).Width = Grid1.Columns(11).MinimumWidth 'ultimo pagamento
        Grid1.Columns(12).Width = 100 'observação
        Text7.Text = FormatCurrency(0)
        Text5.Text = 0
        Text6.Text = FormatCurrency(0)
    End Sub

    ''' <summary>
    ''' Reloads Grid1 with the customer's unpaid receivables (npago = 0), adds interest per row when
    ''' the customer is charged interest, and totals the current values and interest.
    ''' </summary>
    Sub mostrarContasReceber()
        readerContasReceber = Nothing
        Try
            If Not Grid1.CurrentRow Is Nothing Then
                indice = Grid1.CurrentRow.Index
            Else
                indice = 0
            End If
            Grid1.Rows.Clear()
            Dim seleciona As Integer = Combo2.SelectedIndex
            Dim ultimaData As String
            Dim juros As Double
            Dim valor_atual As Double

            ' Combo2 picks the date filter: 0 lists all unpaid items, 1 lists only those due today
            ' or earlier, and 2 lists those due between DTPicker1 and DTPicker2.
            Select Case seleciona
                Case 0
                    ' codigo_autorizado is appended raw after the customer condition. An empty
                    ' value shows holder and authorized persons, "and nautorizado is null" shows
                    ' the holder only, and "and nautorizado = N" shows one authorized person.
                    If codigo_autorizado = "" Then
                        instrucaoSQL = "select nvalor_atual,demissao,conta_receber.ncodigo,conta_receber.cobs,dvencimento,conta_receber.nvalor,cnumero,cparcela,nvalor_pago,ddata_ultimo_pagamento from conta_receber where npago = 0 and ncliente = " + codigo_cliente + " order by dvencimento, ncodigo"
                    Else
                        instrucaoSQL = "select nvalor_atual,demissao,conta_receber.ncodigo,conta_receber.cobs,dvencimento,conta_receber.nvalor,cnumero,cparcela,nvalor_pago,ddata_ultimo_pagamento from conta_receber where npago = 0 and ncliente = " + codigo_cliente + " " + codigo_autorizado + " order by dvencimento, ncodigo"
                    End If
                Case 1
                    If codigo_autorizado = "" Then
                        instrucaoSQL = "select nvalor_atual,demissao,conta_receber.ncodigo,conta_receber.cobs,dvencimento,conta_receber.nvalor,cnumero,cparcela,nvalor_pago,ddata_ultimo_pagamento from conta_receber where npago =0 and dvencimento <= '" + CvDataFB(dataAtual()) + "'  and ncliente = " + codigo_cliente + " order by dvencimento, ncodigo"
                    Else
                        instrucaoSQL = "select nvalor_atual,demissao,conta_receber.ncodigo,conta_receber.cobs,dvencimento,conta_receber.nvalor,cnumero,cparcela,nvalor_pago,ddata_ultimo_pagamento from conta_receber where npago =0 and dvencimento <= '" + CvDataFB(dataAtual()) + "'  and ncliente = " + codigo_cliente + " " + codigo_autorizado + " order by dvencimento, ncodigo"
                    End If
                Case 2
                    If codigo_autorizado = "" Then
                        instrucaoSQL = "select nvalor_atual,demissao,conta_receber.ncodigo,conta_receber.cobs,dvencimento,conta_receber.nvalor,cnumero,cparcela,nvalor_pago,ddata_ultimo_pagamento from conta_receber where npago =0 and dvencimento between '" + CvDataFB(DTPicker1.Value.ToString) + "' and '" + CvDataFB(DTPicker2.Value.ToString) + "' and  ncliente = " + codigo_cliente + " order by dvencimento, ncodigo"
                    Else
                        instrucaoSQL = "select nvalor_atual,demissao,conta_receber.ncodigo,conta_receber.cobs,dvencimento,conta_receber.nvalor,cnumero,cparcela,nvalor_pago,ddata_ultimo_pagamento from conta_receber where npago =0 and dvencimento between '" + CvDataFB(DTPicker1.Value.ToString) + "' and '" + CvDataFB(DTPicker2.Value.ToString) + "' and  ncliente = " + codigo_cliente + "  " + codigo_autorizado + " order by dvencimento, ncodigo"
                    End If
            End Select
            Text7.Text = FormatCurrency(0)
            Text3.Text = FormatCurrency(0)
            ' Text4 is reset here but overwritten by totalizarSelecaoGridContasReceber at the end,
            ' which recounts the now-cleared selection flags.
            Text4.Text = 0
            readerContasReceber = selecionarSQL(instrucaoSQL)
            While readerContasReceber.Read
                'em caso de compensação de cheque ou baixa
                If cobrarJuros = True Then
                    ' Interest runs from the later of the due date and the last payment date, so a
                    ' partial payment made after the due date restarts the interest period from
                    ' that payment.
                    If IsDBNull(readerContasReceber("ddata_ultimo_pagamento")) = False Then
                        If CDate(readerContasReceber("ddata_ultimo_pagamento")) > CDate(readerContasReceber("dvencimento")) Then
                            ultimaData = formatarData(readerContasReceber("ddata_ultimo_pagamento").ToString)
                        Else
                            ultimaData = formatarData(readerContasReceber("dvencimento").ToString)
                        End If
                    Else
                        ultimaData = formatarData(readerContasReceber("dvencimento").ToString)
                    End If
                    ' The current balance (nvalor_atual), not the original value, is the base
                    ' passed to the interest calculation together with today's date.
                    juros = calcularJurosCliente(readerContasReceber("nvalor_atual").ToString, readerContasReceber("dvencimento").ToString, ultimaData, percentualDeJuros, dataAtual)
                Else
                    juros = 0
                    ' Without interest the last-payment column stays blank even when a payment
                    ' date exists.
                    ultimaData = ""
                End If
                valor_atual = CDbl(readerContasReceber("nvalor_atual"))

                ' Column 1 starts empty; it is the selection flag toggled to "Sim". Column 6 holds
                ' the current balance, 7 the interest, and 8 their sum. These three are the
                ' columns the selection totals and Button1 read.
                Dim row() As String = {readerContasReceber("nCodigo").ToString,
                                       "",
                                       formatarData(readerContasReceber("demissao").ToString, "dd/MM/yy"),
                                       formatarData(readerContasReceber("dvencimento").ToString, "dd/MM/yy"),
                                       FormatCurrency(readerContasReceber("nvalor")),
                                       FormatCurrency(readerContasReceber("nvalor_pago")),
                                       FormatCurrency(readerContasReceber("nvalor_atual")),
                                       FormatCurrency(juros),
                                       FormatCurrency(valor_atual + juros),
                                       IIf(IsDBNull(readerContasReceber("cnumero")) = False, readerContasReceber("cnumero").ToString, "").ToString,
                                       readerContasReceber("cparcela").ToString,
                                       ultimaData,
                                       readerContasReceber("cobs").ToString,
                                       Nothing}

                Text3.Text = FormatCurrency(CDbl(Text3.Text) + juros)
                ' Text7 accumulates balance plus interest and Text3 the interest alone; a row with
                ' balance 100 and interest 2.50 adds 102.50 to Text7 and 2.50 to Text3.
                Text7.Text = FormatCurrency(CDbl(Text7.Text) + valor_atual + juros)
                Grid1.Rows.Add(row)
            End While

            readerContasReceber.Close()
            criarLinhasBranco(Grid1, 15)
            selecionarLinhaGrid(Grid1, indice, 1)
            ' Recomputes the selection totals; after the reload no row is flagged, so they fall to
            ' zero.
            totalizarSelecaoGridContasReceber()
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerContasReceber Is Nothing Then
                readerContasReceber.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: Combo3 must be filled before its index is set, and mostrarDadosCliente
    ''' must set cobrarJuros and percentualDeJuros before mostrarContasReceber computes interest.
    ''' </summary>
    Private Sub FrmFichaDoClienteLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Limpa_Text(Me)
        CentralizaForm(Me)
        preencheAutorizado()
        mostrarDadosCliente()
        Text1.Text = codigo_cliente
        ' Setting these indexes raises the SelectedIndexChanged handlers, which reload only once
        ' telaCarrega is True, and that is set only after the explicit loads below.
        Combo2.SelectedIndex = 0
        Combo1.SelectedIndex = 0
        Combo3.SelectedIndex = 0
        DTPicker1.Value = Today()
        DTPicker2.Value = Today()
        ' Cleared after Combo3 is set so the first load includes the holder and all authorized
        ' persons.
        codigo_autorizado = ""

        formata_Grid_ContasReceber()
        mostrarContasReceber()
        formatarGridContasRecebidas()
        mostrarContasRecebidas()
        formata_Grid_UltimasCompras()
        mostrarUltimasCompras()
        formatarGridCredito()
        mostrarMovimentoCredito()
        formatarGridContatos()
        mostrarContatos()
        telaCarrega = True
        Me.ActiveControl = Grid1

    End Sub

    ''' <summary>
    ''' Fills Combo3 with two fixed entries at indexes 0 and 1, then one entry per authorized person
    ''' of the customer in name order from index 2; Combo3_SelectedIndexChanged depends on that
    ''' layout.
    ''' </summary>
    Private Sub preencheAutorizado()

        readerAutorizado = Nothing

        Try

            instrucaoSQL = "select * from autorizado where ncliente = " + codigo_cliente + " order by cnome"
            readerAutorizado = selecionarSQL(instrucaoSQL)

            Combo3.Items.Add("Titular e autorizado(s)")
            Combo3.Items.Add("Somente do títular")

            While readerAutorizado.Read

                Combo3.Items.Add(readerAutorizado("cNome").ToString)
            End While

            readerAutorizado.Close()

        Catch ex As Exception
            mostrarErro(ex)
            If Not readerAutorizado Is Nothing Then
                readerAutorizado.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Loads the customer's display name and interest settings, then shows notices for pending
    ''' pre-sales and open conditional items.
    ''' </summary>
    Private Sub mostrarDadosCliente()
        readerCliente = Nothing
        Try
            instrucaoSQL = "select * from cliente where ncodigo = " + codigo_cliente
            readerCliente = selecionarSQL(instrucaoSQL)
            ' If the customer row does not exist, Read returns False and reading a column raises
            ' an exception, which the Catch reports.
            readerCliente.Read()
            Text2.Text = readerCliente("cfantasia").ToString
            percentualDeJuros = readerCliente("npercentual_juros")
            ' Interest is charged only when ncobrar_juros is exactly 1; any other value turns it
            ' off.
            If CInt(readerCliente("ncobrar_juros")) = 1 Then
                cobrarJuros = True
            Else
                cobrarJuros = False
            End If
            readerCliente.Close()

            ' The same reader variable is reused for each query, and each is closed before the
            ' next is opened. PostgreSQL names an unaliased count(*) column "count", which is why
            ' the code reads that name.
            instrucaoSQL = "select count(*) from venda where ctipo = 'P' and ncliente = " & codigo_cliente
            readerCliente = selecionarSQL(instrucaoSQL)
            readerCliente.Read()
            ' Zero clears the label, so the notice only appears when there is something pending.
            If CInt(readerCliente("count")) > 0 Then
                Label14.Text = "Esse cliente possui " & readerCliente("count").ToString & " pré venda(s)"
            Else
                Label14.Text = ""
            End If
            readerCliente.Close()

            instrucaoSQL = "select count(*) from prova where nfinalizada = 0 and ncliente = " & codigo_cliente
            readerCliente = selecionarSQL(instrucaoSQL)
            readerCliente.Read()
            If CInt(readerCliente("count")) > 0 Then
                Label15.Text = "Esse cliente possui " & readerCliente("count").ToString & " condicional em aberto"
            Else
                Label15.Text = ""
            End If
            readerCliente.Close()

        Catch ex As Exception
            mostrarErro(ex)
            If Not readerCliente Is Nothing Then
                readerCliente.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Turns the Combo3 choice into the SQL fragment codigo_autorizado and reloads the receivables;
    ''' changes during form load are ignored.
    ''' </summary>
    Private Sub Combo3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo3.SelectedIndexChanged
        readerAutorizado = Nothing
        Try

            If telaCarrega = True Then

                If Combo3.SelectedIndex > 1 Then
                    ' Indexes above 1 are person names, so the code is looked up by customer and
                    ' name; single quotes are doubled so names containing them still match. If two
                    ' people share a name, the first row returned is used.
                    instrucaoSQL = "select ncodigo,cnome from autorizado where ncliente  = " + codigo_cliente + " and cnome = '" + Replace(Combo3.Text, "'", "''") + "'"
                    readerAutorizado = selecionarSQL(instrucaoSQL)
                    readerAutorizado.Read()
                    codigo_autorizado = "and nautorizado = " + readerAutorizado("nCodigo").ToString
                    readerAutorizado.Close()
                ElseIf Combo3.SelectedIndex = 0 Then
                    codigo_autorizado = ""
                ElseIf Combo3.SelectedIndex = 1 Then
                    codigo_autorizado = "and nautorizado is null"
                End If
                mostrarContasReceber()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerAutorizado Is Nothing Then
                readerAutorizado.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Changes to the date filter take effect at once, but only after the form has finished
    ''' loading.
    ''' </summary>
    Private Sub Combo2SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo2.SelectedIndexChanged
        If telaCarrega = True Then
            mostrarContasReceber()
        End If
    End Sub

    ''' <summary>
    ''' Reloads when the calendar dropdown closes, so a date typed directly into the picker is not
    ''' applied until another reload.
    ''' </summary>
    Private Sub DTPicker1CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPicker1.CloseUp
        If telaCarrega = True Then
            mostrarContasReceber()
        End If
    End Sub

    Private Sub DTPicker2CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPicker2.CloseUp
        If telaCarrega = True Then
            mostrarContasReceber()
        End If
    End Sub

    Private Sub Command1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub Button3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        ' MousePosition is in screen coordinates, which is what ContextMenuStrip.Show(x, y)
        ' expects, so the menu opens at the cursor.
        contextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Toggles the "Sim" flag of the current Grid1 row and refreshes the totals. Rows with an empty
    ''' code cell are skipped, so rows without a receivable cannot be selected.
    ''' </summary>
    Private Sub tratarSelecaoGridContasReceber()
        If Not Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
            If Grid1.CurrentRow.Cells(1).Value.ToString = "" Then
                Grid1.CurrentRow.Cells(1).Value = "Sim"
            Else
                Grid1.CurrentRow.Cells(1).Value = ""
            End If
            totalizarSelecaoGridContasReceber()
        End If

    End Sub

    ''' <summary>
    ''' Counts the flagged receivables and sums their balance, interest and balance-plus-interest.
    ''' Button1 reads the count from Text5 to decide which settlement form to open.
    ''' </summary>
    Sub totalizarSelecaoGridContasReceber()
        Dim qtd As Integer = 0
        Dim total As Double = 0
        Dim juros As Double = 0
        Dim atrasado As Double = 0

        For ni = 0 To Grid1.Rows.Count - 1
            ' Stops at the first row with an empty code cell, so any rows after the data rows are
            ' not scanned.
            If Grid1.Rows(ni).Cells(0).Value.ToString = "" Then
                Exit For
            End If
            If Grid1.Rows(ni).Cells(1).Value.ToString = "Sim" Then
                qtd = qtd + 1
                ' The cells hold currency-formatted text, parsed back with CDbl. Two flagged rows
                ' with balances 100 and 50 and interest 2 and 0 give Text5 = 2, Text4 = 150,
                ' Text11 = 2 and Text6 = 152.
                total = total + CDbl(Grid1.Rows(ni).Cells(6).Value.ToString)
                juros = juros + CDbl(Grid1.Rows(ni).Cells(7).Value.ToString)
                atrasado = atrasado + CDbl(Grid1.Rows(ni).Cells(8).Value.ToString)
            End If
        Next
        Text5.Text = qtd
        Text4.Text = FormatCurrency(total)
        Text11.Text = FormatCurrency(juros)
        Text6.Text = FormatCurrency(atrasado)
    End Sub

    Private Sub Grid1DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DoubleClick
        tratarSelecaoGridContasReceber()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        ' Space or Enter toggles the current row exactly like a double click; the key is marked
        ' handled.
        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            tratarSelecaoGridContasReceber()
        End If
    End Sub

    ''' <summary>
    ''' Requires the "Incluir recebimento" permission on "Ficha do cliente". It then branches on the
    ''' selection count: none shows a message, one opens the single settlement form with that row's
    ''' values, and more than one opens the group form with only the customer code.
    ''' </summary>
    Private Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Dim nome_forma As String = "Ficha do cliente"
        Dim nome_acao As String = "Incluir recebimento"
        If possuiPermissao(nome_forma, nome_acao) Then
            Dim quantidadeGridContasReceber As Integer = CInt(Text5.Text)
            If quantidadeGridContasReceber = 0 Then
                MsgBox("Selecione um ou vários itens para serem baixados!", MsgBoxStyle.Information, "Controle de lojas")
                Exit Sub
            ElseIf quantidadeGridContasReceber = 1 Then
                ' With exactly one flagged row, this scan stops at it, and its index is passed to
                ' the single settlement form.
                For ni = 0 To Grid1.Rows.Count - 1
                    If Grid1.Rows(ni).Cells(1).Value.ToString = "Sim" Then
                        Exit For
                    End If
                Next

                FrmBaixaContaReceberSimples.linhaSelecionada = ni
                FrmBaixaContaReceberSimples.codigoCliente = codigo_cliente
                ' The single form receives interest (column 7) in Text6, balance (column 6) in
                ' Text5, and balance plus interest (column 8) in both Text1 and Text3.
                FrmBaixaContaReceberSimples.Text6.Text = Grid1.Rows(ni).Cells(7).Value.ToString
                FrmBaixaContaReceberSimples.Text1.Text = Grid1.Rows(ni).Cells(8).Value.ToString
                FrmBaixaContaReceberSimples.Text5.Text = Grid1.Rows(ni).Cells(6).Value.ToString
                FrmBaixaContaReceberSimples.Text3.Text = Grid1.Rows(ni).Cells(8).Value.ToString
                FrmBaixaContaReceberSimples.ShowDialog()
                ' The default form instance is disposed after the modal dialog closes, so the next
                ' use starts with a fresh form.
                FrmBaixaContaReceberSimples.Dispose()
            Else
                FrmBaixaContaReceberGrupo.codigoCliente = codigo_cliente
                FrmBaixaContaReceberGrupo.ShowDialog()
                FrmBaixaContaReceberGrupo.Dispose()
            End If
        End If
    End Sub

End Class
