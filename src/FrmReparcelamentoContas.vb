Option Strict Off
Option Explicit On
''' <summary>
''' Lets the user renegotiate a customer's receivable accounts into a new schedule of installments
''' and saves it to the database. The installment count, interest rate, first date, interest regime
''' and Check1 all feed fazerParcelamento, which rebuilds Grid1 and the total in Text8 whenever one
''' of them changes. Date and value cells can then be edited in place through the overlay box Text9.
''' CmdOk_Click marks the accounts flagged "Sim" on FrmFichaDoCliente's grid as renegotiated, writes
''' one new receivable per filled row of Grid1, and links old and new accounts to a reparcelamento
''' header. The caller supplies codigoCliente and valorContas through the public fields.
''' </summary>
Public Class FrmReparcelamentoContas
    ''' <summary>
    ''' Customer key written into each new receivable. It is joined into the SQL without quotes, so
    ''' it must hold a numeric key.
    ''' </summary>
    Public codigoCliente As String
    ''' <summary>
    ''' Text of the checked interest option, stored in the header's cregime column. The Option
    ''' CheckedChanged handlers keep it current.
    ''' </summary>
    Public regime As String
    ''' <summary>
    ''' Principal of every schedule and the lower limit the total is checked against on confirm. It
    ''' is never assigned in this class.
    ''' </summary>
    Public valorContas As Double
    Dim instrucaoSQL As String
    ''' <summary>
    ''' Class-level loop counter shared by fazerParcelamento and preencherCombo.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Rebuilds the schedule from the current inputs. It returns without touching the grid until an
    ''' installment count is chosen, the rate is numeric and the first date is valid.
    ''' </summary>
    Private Sub fazerParcelamento()
        Dim totalParcelado As Double
        If Combo2.Text <> "" And IsNumeric(Text13.Text) And IsDate(Text2.Text) Then
            Grid1.Rows.Clear()
            Dim valor As Double
            valor = valorContas
            Dim juros As Double
            juros = Text13.Text
            Dim parcelas As Integer
            ' The combo's blank entry sits at index 0 and "n parcelas" at index n, so the selected
            ' index is the installment count.
            parcelas = Combo2.SelectedIndex
            Dim tempo As Integer
            ' Interest time in days is 30 per month covered. When Check1 is set, the first
            ' installment falls on the start date, so one month less is charged: 3 installments
            ' give 60 days instead of 90.
            If Check1.Checked = True Then
                tempo = (Combo2.SelectedIndex - 1) * 30
            Else
                tempo = Combo2.SelectedIndex * 30
            End If
            ' Option1 means no interest. If no option is checked, the total stays 0.
            If Option1.Checked = True Then
                totalParcelado = valor
            ElseIf Option2.Checked = True Then
                totalParcelado = valor + calcularJurosSimples(valor, juros, tempo)
            ElseIf Option3.Checked = True Then
                totalParcelado = valor + calcularJurosComposto(valor, juros, tempo)
            End If
            For i = 1 To parcelas
                Dim linha(3) As String
                linha(0) = i & "/" & parcelas
                ' Installment i is due i months after Text2, or i-1 months when Check1 puts the
                ' first payment on the start date.
                linha(1) = formatarData(DateAdd(DateInterval.Month, CInt(IIf(Check1.Checked, i - 1, i)), CDate(Text2.Text)).ToString)

                ' Any other rounding setting leaves the value cell empty.
                If config.tipoArredondamentoFechamentoVendaPrazo = 0 Then
                    linha(2) = FormatCurrency(totalParcelado / parcelas)
                ElseIf config.tipoArredondamentoFechamentoVendaPrazo = 1 Then
                    If totalParcelado / parcelas > 1 Then
                        ' Val only accepts a period as the decimal separator, while CStr uses the
                        ' current culture. With a comma culture, 333,33 becomes 333 here, dropping
                        ' the cents.
                        linha(2) = FormatCurrency(Val(CStr(totalParcelado / parcelas)))
                    Else
                        linha(2) = FormatCurrency(totalParcelado / parcelas)
                    End If
                End If

                Grid1.Rows.Add(linha)
            Next
            Dim saldoAcumulado As Double
            saldoAcumulado = 0
            ' Sums every filled row except the first, reading the values back from their formatted
            ' text.
            For i = 1 To Grid1.Rows.Count - 1
                If Grid1.Rows.Item(i).Cells(0).Value.ToString <> "" Then
                    saldoAcumulado = saldoAcumulado + CDbl(Grid1.Rows.Item(i).Cells(2).Value.ToString)
                End If
            Next
            ' The first installment takes whatever rounding left over. For example, 1000 over 3
            ' rows of 333.33 gives a first row of 1000 - 666.66 = 333.34, and with whole-number
            ' rounding 333 + 333 leaves 334.
            Grid1.Rows.Item(0).Cells(2).Value = FormatCurrency(totalParcelado - saldoAcumulado)
            Text8.Text = FormatCurrency(totalParcelado)
            criarLinhasBranco(Grid1, 11)

        End If
    End Sub
    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).Width = 202
        Grid1.Columns(1).Width = 202
        Grid1.Columns(2).Width = 202

        criarLinhasBranco(Grid1, 11)

        Text8.Text = FormatCurrency(0)

    End Sub
    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        fazerParcelamento()
    End Sub
    ''' <summary>
    ''' Saves the renegotiation. It validates the form, writes the header, retires the flagged old
    ''' accounts, inserts the new installments, and then offers to print promissory notes for them.
    ''' </summary>
    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim contas_receber As String
        Dim nmr_parcelamento As String
        Dim todas_contas_receber As IList = New ArrayList
        Dim conexao As Common.DbConnection = Nothing
        Try
            If validacao(Me) = True Then
                If Not config.permitirParctoValorInfFichaCliente Then
                    ' Text8 may have been raised or lowered by hand-edited grid values, so the
                    ' check runs on the shown total rather than the computed one.
                    If Text8.Text < valorContas Then
                        MsgBox("O valor parcelado não pode ser menor que a soma do valor atual das parcelas!", MsgBoxStyle.Information, "Controle de lojas")

                        Exit Sub
                    End If
                End If

                ' Key of the header row, which every link row below refers to.
                nmr_parcelamento = nextId("reparcelamento")
                ' Every write below runs in one transaction, so a failing row leaves no part of
                ' the renegotiation behind.
                conexao = getConexao()
                Dim transacao As Common.DbTransaction = conexao.BeginTransaction()

                ' The header stores the client key taken from FrmFichaDoCliente.Text1, while the
                ' new receivables use codigoCliente.
                instrucaoSQL = "insert into " &
                                "reparcelamento(ncodigo,ddata,nvalor,cobs,cusuario,ntaxa,cregime,ncliente) " &
                                "values (" & nmr_parcelamento & ",'" & CvDataFB(Text2.Text) & " " & TimeOfDay & "'," & CvMoedaFB(Text8.Text) & ",'" & Text4.Text.Replace("'", "''") & "','" & user.cNome.Replace("'", "''") & "'," & CvMoedaFB(Text13.Text) & ",'" & regime & "'," & FrmFichaDoCliente.Text1.Text & "); "
                criarComando(conexao, instrucaoSQL).ExecuteNonQuery()

                'verificar se uma conta foi marcada para entrar no parcelamento
                For ni = 0 To FrmFichaDoCliente.Grid1.Rows.Count - 1
                    ' Column 1 of the client form's grid flags the accounts chosen for
                    ' renegotiation, and column 0 holds their key. Each flagged account gets npago
                    ' = 2 and an 'E' link row.
                    If FrmFichaDoCliente.Grid1.Rows.Item(ni).Cells(1).Value.ToString = "Sim" Then
                        instrucaoSQL = "update conta_receber set npago = 2 where ncodigo = " & FrmFichaDoCliente.Grid1.Rows.Item(ni).Cells(0).Value.ToString
                        criarComando(conexao, instrucaoSQL).ExecuteNonQuery()
                        instrucaoSQL = "insert into conta_reparcelamento (ncodigo,nconta_receber,nreparcelamento,ctipo) values ((select coalesce(max(ncodigo), 0) + 1 from conta_reparcelamento)," & FrmFichaDoCliente.Grid1.Rows.Item(ni).Cells(0).Value.ToString & "," & nmr_parcelamento & ",'E');"
                        criarComando(conexao, instrucaoSQL).ExecuteNonQuery()
                    End If
                Next
                For ni = 0 To Grid1.Rows.Count - 1
                    ' The schedule rows come first and the blank padding rows follow, so the first
                    ' empty label ends the list.
                    If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then Exit For
                    ' The new key is the current maximum plus one, read inside the same connection
                    ' just before the insert that uses it.
                    contas_receber = criarComando(conexao, "select coalesce(max(ncodigo), 0) + 1 from conta_receber").ExecuteScalar().ToString

                    ' The label gets a leading space, and both nvalor and nvalor_atual start at
                    ' the installment value with nothing paid. The emission date is the start
                    ' date, not the due date.
                    instrucaoSQL = "insert into " &
                                    "conta_receber (ncodigo,nvenda,cparcela,nvalor,npago,dvencimento,nvalor_pago,cobs,nvalor_atual,ncliente,cnumero,nautorizado,demissao,ddata_ultimo_pagamento) " &
                                    "values (" & contas_receber & ",null,' " & Grid1.Rows.Item(ni).Cells(0).Value.ToString & "'," & CvMoedaFB(Grid1.Rows.Item(ni).Cells(2).Value.ToString) & ",0,'" & CvDataFB(Grid1.Rows.Item(ni).Cells(1).Value.ToString) & "',0,''," & CvMoedaFB(Grid1.Rows.Item(ni).Cells(2).Value.ToString) & "," & codigoCliente & ",'" & Text1.Text.Replace("'", "''") & "',null,'" & CvDataFB(Text2.Text) & "',null)"
                    criarComando(conexao, instrucaoSQL).ExecuteNonQuery()
                    ' Links each new account to the header with type 'S', mirroring the 'E' rows
                    ' of the retired accounts.
                    instrucaoSQL = "insert into conta_reparcelamento (ncodigo,nconta_receber,nreparcelamento,ctipo) values ((select coalesce(max(ncodigo), 0) + 1 from conta_reparcelamento)," & contas_receber & "," & nmr_parcelamento & ",'S');"
                    criarComando(conexao, instrucaoSQL).ExecuteNonQuery()
                    ' Keys are collected in grid order so the promissory notes can be printed for
                    ' exactly these accounts.
                    todas_contas_receber.Add(contas_receber)
                Next
                transacao.Commit()

                If MsgBox("O processo de reparcelamento foi realizado com sucesso! Deseja imprimir as promissórias?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                    ' The form closes before printing in both branches, and the client form's list
                    ' is refreshed afterwards either way.
                    Me.Close()
                    gerarNotaPromissoria(todas_contas_receber)
                Else
                    Me.Close()
                End If
                FrmFichaDoCliente.mostrarContasReceber()


            End If

        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' The connection is closed on success and on error alike.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub
    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub
    Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged
        fazerParcelamento()
    End Sub
    ''' <summary>
    ''' preencherCombo selects the blank entry, so the change event it fires calculates nothing. The
    ''' rate is filled in before the default option is checked, so that event recalculates with it.
    ''' </summary>
    Private Sub FrmReparcelamentoContas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        formata_Grid()
        preencherCombo()
        regime = Option2.Text
        Text2.Text = dataAtual()
        Text8.Text = FormatCurrency(0)
        Text13.Text = config.percentual_juros
        If config.utilizarJurosCompostos Then
            Option3.Checked = True
        Else
            Option2.Checked = True
        End If
        Me.ActiveControl = Text1
    End Sub
    ''' <summary>
    ''' Index n holds "n parcelas", which fazerParcelamento relies on when it reads the installment
    ''' count.
    ''' </summary>
    Private Sub preencherCombo()

        Combo2.Items.Add("")
        Combo2.Items.Add("1 parcela")

        For i = 2 To 24
            Combo2.Items.Add(i & " parcelas")
        Next
        Combo2.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Only the date and value columns of filled rows can be edited. Labels and blank padding rows
    ''' cannot.
    ''' </summary>
    Private Sub analisarCelula()
        If Grid1.CurrentCell.ColumnIndex <> 0 And Grid1.CurrentCell.Value.ToString <> "" Then
            editarCelula(Grid1, Text9)
        End If
    End Sub
    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        analisarCelula()
    End Sub
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If Option1.Checked Then
            regime = Option1.Text
            fazerParcelamento()
        End If
    End Sub
    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If Option2.Checked Then
            regime = Option2.Text
            fazerParcelamento()
        End If
    End Sub
    Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
        If Option3.Checked Then
            regime = Option3.Text
            fazerParcelamento()
        End If
    End Sub
    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        ' Enter moves focus to the grid, which makes Validating recalculate. Other keys pass
        ' through the filter in mode 2.
        If Asc(eventArgs.KeyChar) = 13 Then
            Grid1.Focus()
            Exit Sub
        Else
            tratarTextBox(Text13, 2, eventArgs)
        End If
    End Sub
    ''' <summary>
    ''' A non-numeric rate leaves the current schedule in place.
    ''' </summary>
    Private Sub Text13_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text13.Validating
        If IsNumeric(Text13.Text) Then
            fazerParcelamento()
        End If
    End Sub
    ''' <summary>
    ''' Commits an in-place edit on Enter. Mode 2 formats the value column and mode 1 formats the
    ''' date column, both on exit and while typing.
    ''' </summary>
    Private Sub Text9_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text9.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Dim LinhaGrid As Integer
        LinhaGrid = Grid1.CurrentCell.ColumnIndex
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            If LinhaGrid = 2 Then
                trata_saida_foco(Text9, 2)
            Else
                trata_saida_foco(Text9, 1)
            End If
            ' An empty box leaves the cell unchanged.
            If Text9.Text <> "" Then
                Grid1.CurrentCell.Value = Text9.Text
            End If

            Text9.Visible = False
            ' After an edit, the total becomes the sum of the value column, so it can differ from
            ' the computed total that CmdOk compares with valorContas.
            Text8.Text = FormatCurrency(somarGrid(Grid1, 2), -1)
            Grid1.Focus()
            Exit Sub
        End If

        If LinhaGrid = 2 Then
            tratarTextBox(Text9, 2, eventArgs)
        Else
            tratarTextBox(Text9, 1, eventArgs)
        End If

    End Sub
    Private Sub Text9_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text9.Leave
        Text9.Visible = False
    End Sub
    ''' <summary>
    ''' Enter opens the editor on the current cell, and F5 jumps to the confirm button.
    ''' </summary>
    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            analisarCelula()
        ElseIf e.KeyCode = Keys.F5 Then
            CmdOk.Focus()
        End If
    End Sub
    ''' <summary>
    ''' All the input controls below share the same key handling in tratarTeclas.
    ''' </summary>
    Private Sub Text1KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        tratarTeclas(e)
    End Sub
    Private Sub Text2KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        tratarTeclas(e)
    End Sub
    Private Sub Text4KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTeclas(e)
    End Sub
    Private Sub Combo2KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Combo2.KeyPress
        tratarTeclas(e)
    End Sub
    Private Sub Option1KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Option1.KeyPress
        tratarTeclas(e)
    End Sub
    Private Sub Option2KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Option2.KeyPress
        tratarTeclas(e)
    End Sub
    Private Sub Option3KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Option3.KeyPress
        tratarTeclas(e)
    End Sub
    Private Sub Check1KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Check1.KeyPress
        tratarTeclas(e)
    End Sub
    ''' <summary>
    ''' Formats the rate with mode 4 when focus leaves the box.
    ''' </summary>
    Private Sub Text13Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text13.Leave
        trata_saida_foco(Text13, 4)
    End Sub
End Class
