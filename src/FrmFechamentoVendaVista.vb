' Runs the cash closing of a sale in three steps. Load fills the combos, shows the corrected total
' in Text8, and preselects the credit form when the client has credit. Each added payment becomes
' a row of Grid1 with columns form, value (currency text), document, bank and account, and
' atualizarTotais recomputes the change or the missing amount. OK checks the rows with
' analisarFechamento, then updates the sale, writes one receivable per payment row still above
' zero, and pays it through realizarBaixa. The sale data comes from controls of the FrmVendas
' default instance, and FrmVendas.concluiuVenda is set at the end.
Imports System.Data.Common

Public Class FrmFechamentoVendaVista
    ' Closes the sale open in FrmVendas on the cash condition chosen in condicaoPagto. Each
    ' payment line (form, value, document, bank, account) becomes one paid receivable of the sale
    ' ("1/n", due on the sale date) with its full payment, as FrmFechamentoVendaPrazo records a
    ' paid instalment, so the cash register, the SAT and the account situation table read them
    ' alike. Change may come only from the cash form (forma_pagto 1): it is taken off the cash
    ' payments, which keep the amount handed over in nvalor_recebido. Payments with the client's
    ' credit (config row 28) must fit in cliente.nsaldo_credor.
    Public codigoCliente As String
    ''' <summary>
    ''' Holds the name of forma_pagto code 1, as returned by preencherListas. If that row is missing
    ''' the name is empty, so totalPorForma matches no row and any change fails the check in
    ''' analisarFechamento.
    ''' </summary>
    Private formaDinheiro As String

    ''' <summary>
    ''' Fills the payment forms (the cash form chosen), banks and active accounts; the payment
    ''' screens of receivables share it. Returns the cash form's name.
    ''' </summary>
    Friend Shared Function preencherListas(ByVal Combo1 As ComboBox, ByVal Combo2 As ComboBox, ByVal Combo3 As ComboBox) As String
        ' This local name is separate from the instance field, because a Shared function cannot
        ' reach the field. Load copies the return value into the field.
        Dim formaDinheiro As String = ""
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select ncodigo, cdescricao from forma_pagto order by cdescricao").ExecuteReader()
            While reader.Read
                Combo1.Items.Add(reader("cdescricao").ToString)
                ' The cash form is found by its code, 1, not by its description.
                If CInt(reader("ncodigo")) = 1 Then formaDinheiro = reader("cdescricao").ToString
            End While
            reader.Close()
            ' The blank first entry stands for "no bank" and is selected below.
            Combo2.Items.Add("")
            reader = criarComando(conexao, "select cnome from banco where ncodigo > 1 order by cnome").ExecuteReader()
            While reader.Read
                Combo2.Items.Add(reader("cnome").ToString)
            End While
            reader.Close()
            ' preencheConta fills the account combo.
            preencheConta(Combo3)
            If Combo1.Items.Count > 0 Then Combo1.SelectedIndex = 0
            ' Setting Text selects the matching item, so the cash form replaces the first item
            ' whenever code 1 exists.
            If formaDinheiro <> "" Then Combo1.Text = formaDinheiro
            Combo2.SelectedIndex = 0
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        Return formaDinheiro
    End Function

    ''' <summary>
    ''' Compares column 0 with the form name exactly. Column 1 holds the currency text written by
    ''' Command1, which CDbl reads back.
    ''' </summary>
    Private Function totalPorForma(ByVal forma As String) As Double
        totalPorForma = 0
        For Each linha As DataGridViewRow In Grid1.Rows
            If linha.Cells(0).Value.ToString = forma Then totalPorForma += CDbl(linha.Cells(1).Value)
        Next
    End Function

    ''' <summary>
    ''' Example: a total of 100 with rows of 60 and 50 gives a difference of 10. The label shows
    ''' Troco R$ 10,00 and Text1 is cleared. With only the 60 row, the label shows Falta 40 and
    ''' Text1 is prefilled with 40,00 for the next payment.
    ''' </summary>
    Private Sub atualizarTotais()
        Dim diferenca As Double = somarGrid(Grid1, 1) - CDbl(Text8.Text)
        Text3.Text = FormatCurrency(somarGrid(Grid1, 1), 2)
        If diferenca >= 0 Then
            Label5.Text = "Troco:"
            Text4.Text = FormatCurrency(diferenca, 2)
            Text1.Text = ""
        Else
            Label5.Text = "Falta:"
            Text4.Text = FormatCurrency(-diferenca, 2)
            Text1.Text = FormatNumber(-diferenca, 2)
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' A non-numeric value is caught here, so the ElseIf below only runs CDbl on a numeric
        ' Text1.
        If Combo1.Text = "" Or Combo3.Text = "" Or Not IsNumeric(Text1.Text) Then
            MsgBox("Verifique se os campos obrigatórios foram preenchidos corretamente!", MsgBoxStyle.Information, "Controle de lojas")
        ElseIf CDbl(Text1.Text) <= 0 Then
            MsgBox("O valor do pagamento deve ser maior que zero!", MsgBoxStyle.Information, "Controle de lojas")
        Else
            Grid1.Rows.Add(Combo1.Text, FormatCurrency(Text1.Text, 2), Text2.Text, Combo2.Text, Combo3.Text)
            ' Only the document is cleared. The form, bank and account stay selected for the next
            ' row.
            Text2.Text = ""
            atualizarTotais()
            Combo1.Focus()
        End If
    End Sub

    Private Sub Grid1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If eventArgs.KeyCode = Keys.Delete And Grid1.CurrentRow IsNot Nothing Then
            Grid1.Rows.Remove(Grid1.CurrentRow)
            atualizarTotais()
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order: coverage, then change only from cash, then credit balance. Example
    ''' with a total of 100: cash 50 and card 70 give change 20, which is no more than 50, so the
    ''' closing passes. Card 120 alone gives change 20 against 0 in cash, so it is refused.
    ''' </summary>
    Private Function analisarFechamento() As Boolean
        Dim troco As Double = somarGrid(Grid1, 1) - CDbl(Text8.Text)
        analisarFechamento = False
        ' An empty grid is refused even if the total is zero.
        If Grid1.Rows.Count = 0 Or troco < 0 Then
            MsgBox("Os pagamentos informados não cobrem o total da venda!", MsgBoxStyle.Information, "Controle de lojas")
        ElseIf troco > totalPorForma(formaDinheiro) Then
            MsgBox("Só há troco para pagamentos em " & formaDinheiro & ". Por favor verifique!", MsgBoxStyle.Information, "Controle de lojas")
        ElseIf totalPorForma(config.formaDePagamentoCredito) > getSaldoCredorCliente(codigoCliente) Then
            MsgBox(msgCreditoClienteInsuficiente, MsgBoxStyle.Information, "Controle de lojas")
        Else
            analisarFechamento = True
        End If
    End Function

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If MsgBox("Confirma o fechamento desta venda?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                If analisarFechamento() Then
                    ' The sale code, the date, and the authorizer in Text17 are read from the
                    ' FrmVendas default instance.
                    Dim codigoVenda As String = FrmVendas.Text14.Text
                    Dim dataVenda As Date = CDate(FrmVendas.dataVenda)
                    Dim autorizado As Object = DBNull.Value
                    ' An empty Text17 leaves the authorizer as DBNull.
                    If FrmVendas.Text17.Text <> "" Then autorizado = CInt(FrmVendas.Text17.Text)
                    ' Distinct forms are kept in the order they first appear and then joined with
                    ' "/". For example, two cash rows and one card row give "Dinheiro/Cartão".
                    Dim formas As New List(Of String)
                    For Each linha As DataGridViewRow In Grid1.Rows
                        If Not formas.Contains(linha.Cells(0).Value.ToString) Then formas.Add(linha.Cells(0).Value.ToString)
                    Next

                    conexao = getConexao()
                    ' The parameters bind in order: @p0 is the sale code, @p1 the Label8 number,
                    ' @p2 the condition and @p3 the joined forms.
                    criarComando(conexao, "update venda set ctipo = 'V', cnumero = @p1, ncondicao = @p2, cforma_pagto = @p3 where ncodigo = @p0", CInt(codigoVenda), FrmVendas.Label8.Text, CInt(condicaoPagto.codigo), String.Join("/", formas)).ExecuteNonQuery()
                    ' This is called before the inserts below, so whatever it clears for the sale
                    ' cannot touch the rows this method writes.
                    removerContasReceberDaVenda(codigoVenda)
                    ' Every employee with at least one item in the sale gets the sale date as
                    ' their last sale.
                    criarComando(conexao, "update funcionario set dultima_venda = @p1 where ncodigo in (select distinct nfuncionario from item_da_venda where nvenda = @p0)", CInt(codigoVenda), dataVenda).ExecuteNonQuery()
                    criarComando(conexao, "update cliente set ddata_ultima_compra = @p1 where ncodigo = @p0", CInt(codigoCliente), dataVenda).ExecuteNonQuery()

                    ' The change comes off the cash lines; a cash line wholly given back is dropped.
                    Dim troco As Double = somarGrid(Grid1, 1) - CDbl(Text8.Text)
                    ' valores runs parallel to Grid1.Rows, index for index, which the loop at 297
                    ' relies on.
                    Dim valores As New List(Of Double)
                    For Each linha As DataGridViewRow In Grid1.Rows
                        Dim valor As Double = CDbl(linha.Cells(1).Value)
                        If linha.Cells(0).Value.ToString = formaDinheiro Then
                            ' Example with a total of 100 and rows cash 10, cash 40, card 60: the
                            ' change is 10. The first cash row drops to 0 and is skipped, and the
                            ' second keeps 40.
                            Dim abatimento As Double = Math.Min(troco, valor)
                            valor -= abatimento
                            troco -= abatimento
                        End If
                        ' Rounding to cents keeps subtraction leftovers such as 9.9999 out of the
                        ' stored values.
                        valores.Add(Math.Round(valor, 2))
                    Next

                    ' Payment times follow the sale date a second apart, as in the instalment closing.
                    Dim momento As Date = dataVenda.Add(TimeOfDay.TimeOfDay)
                    ' Payments are marked compensated only when the sale date is not in the
                    ' future.
                    Dim compensado As String = IIf(dataVenda <= Today, "1", "0").ToString
                    ' Only rows above zero are counted, so in the example above the parcels are
                    ' numbered 1/2 and 2/2.
                    Dim parcelas As Integer = valores.FindAll(Function(v) v > 0).Count
                    Dim parcela As Integer = 0
                    For ni As Integer = 0 To Grid1.Rows.Count - 1
                        If valores(ni) > 0 Then
                            parcela += 1
                            Dim codigoConta As String = nextId("conta_receber")
                            ' The row starts unpaid, with npago and nvalor_pago at 0 and
                            ' nvalor_atual equal to the value. Issue and due date are both the
                            ' sale date, and cnumero is the sale code. realizarBaixa then records
                            ' the payment.
                            criarComando(conexao, "insert into conta_receber (ncodigo, nvenda, cparcela, nvalor, npago, dvencimento, nvalor_pago, cobs, nvalor_atual, ncliente, cnumero, nautorizado, demissao)" &
                                         " values (@p0, @p1, @p2, @p3, 0, @p4, 0, '', @p3, @p5, @p6, @p7, @p4)",
                                         CInt(codigoConta), CInt(codigoVenda), parcela & "/" & parcelas, CDec(valores(ni)), dataVenda, CInt(codigoCliente), codigoVenda, autorizado).ExecuteNonQuery()
                            momento = momento.AddSeconds(1)
                            Dim linha As DataGridViewRow = Grid1.Rows(ni)
                            ' The account (column 4) is passed before the bank (column 3) and the
                            ' document (column 2). The last value but one is the amount handed
                            ' over, before any change was taken off.
                            realizarBaixa(codigoCliente, codigoConta, CStr(valores(ni)), CStr(valores(ni)), Format(momento, "yyyy-MM-dd HH:mm:ss"), "0", linha.Cells(0).Value.ToString, linha.Cells(4).Value.ToString,
                                          linha.Cells(3).Value.ToString, linha.Cells(2).Value.ToString, Format(dataVenda, "yyyy-MM-dd"), Format(Now, "yyyy-MM-dd HH:mm:ss"), CStr(CDbl(linha.Cells(1).Value)), compensado)
                        End If
                    Next
                    ' The sale total is recalculated after all receivables exist.
                    calcularTotalVenda(codigoVenda)
                    FrmVendas.concluiuVenda = True
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        ' Enter adds the payment row instead of moving on.
        If Asc(eventArgs.KeyChar) = 13 Then
            eventArgs.Handled = True
            Command1.PerformClick()
        Else
            tratarTextBox(Text1, 2, eventArgs)
        End If
    End Sub

    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        trata_saida_foco(Text1, 2)
    End Sub

    Private Sub FrmFechamentoVendaVista_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            CmdOk.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The lists are filled before the credit preselection, because setting Combo1.Text needs its
    ''' items. atualizarTotais runs last, so Text1 starts with the full amount due.
    ''' </summary>
    Private Sub FrmFechamentoVendaVista_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Image1.Image = SystemIcons.Information.ToBitmap()
        formaDinheiro = preencherListas(Combo1, Combo2, Combo3)
        Text8.Text = FormatCurrency(condicaoPagto.valorCorrigido, 2)
        Text9.Text = condicaoPagto.correcao & "%"
        If avisoDeSaldoCredorDeCliente(codigoCliente, Label8, Image1) Then
            Combo1.Text = config.formaDePagamentoCredito
        End If
        atualizarTotais()
        Me.ActiveControl = Text1
    End Sub
End Class
