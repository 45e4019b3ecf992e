' Event handlers for a client record form that act on the rows of its grids and on the form-level
' client code. Grid1 holds receivable installments: a code in column 0 and a "Sim" marker in
' column 1 for the rows picked for printing. Three menu handlers collect those codes into a list
' for a generator routine, and one queries each marked installment and prints it. Most actions
' first call possuiPermissao with a screen name and an action name and stop when it returns False.
' Dialog forms used here are disposed after ShowDialog, so each one starts fresh the next time it
' is opened.
Imports System.Data.Common
Partial Public Class FrmFichaDoCliente
    Inherits System.Windows.Forms.Form

    Private Sub Button11Click(sender As System.Object, e As System.EventArgs) Handles button11.Click
        Try
            Dim tela As String = "Ficha do cliente"
            Dim permissao As String = "Excluir contato cliente"
            ' The permission check runs before anything else, so a user without "Excluir contato
            ' cliente" never sees the confirmation prompt.
            Dim possui_permissao As Boolean = possuiPermissao(tela, permissao)

            If possui_permissao = False Then
                Return
            End If

            ' A row with an empty code in column 0 has no saved contact, so there is nothing to
            ' delete.
            If Grid5.CurrentRow.Cells.Item(0).Value.ToString <> "" Then
                If MsgBox("Deseja realmente excluir esse contato?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then

                    ' CLng turns the cell text into a number before it goes into the SQL text. A
                    ' value that is not numeric throws here and goes to mostrarErro, and no delete
                    ' runs.
                    instrucaoSQL = "delete from contato where ncodigo = " & CLng(Grid5.CurrentRow.Cells.Item(0).Value.ToString)
                    executarSQL(instrucaoSQL)

                    ' The contact grid is reloaded so the deleted row disappears from Grid5.
                    mostrarContatos()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub


    Private Sub Grid3DoubleClick(sender As Object, e As EventArgs) Handles Grid3.DoubleClick
        If Grid3.CurrentRow.Cells.Item(0).Value.ToString <> "" Then
            ' These settings are made on the sales form's default instance before it is shown.
            ' Column 0 of Grid3 supplies the sale code, and five of its command buttons are
            ' disabled while it is open from here.
            FrmVendas.binclusao = False
            FrmVendas.ncodigo_da_venda = Grid3.CurrentRow.Cells.Item(0).Value.ToString
            FrmVendas.Command6.Enabled = False
            FrmVendas.Command1.Enabled = False
            FrmVendas.Command3.Enabled = False
            FrmVendas.Command4.Enabled = False
            FrmVendas.Command5.Enabled = False
            FrmVendas.ShowDialog()
            ' Disposing the default instance means the next access creates a new form, so the
            ' disabled buttons and flags set above do not carry over when the sales form is opened
            ' elsewhere.
            FrmVendas.Dispose()
        End If
    End Sub

    Private Sub Grid2KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid2.KeyDown
        ' Marking Enter as handled stops the grid from moving the selection down a row. The same
        ' handler is repeated for Grid3, Grid4 and Grid5.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub Grid3KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid3.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
        End If
    End Sub
    Private Sub Grid4KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid4.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub Grid5KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid5.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub ImprimirAFichaDoClienteToolStripMenuItemClick(sender As System.Object, e As System.EventArgs) Handles imprimirAFichaDoClienteToolStripMenuItem.Click

        Dim tela As String = "Ficha do cliente"
        Dim permissao As String = "Relatório da ficha do cliente"
        Dim possui_permissao As Boolean = possuiPermissao(tela, permissao)

        If possui_permissao Then
            ' Both print menu items check the same permission. The only difference between them is
            ' the Boolean passed to relatorioFichaCliente: False here, True in the handler below.
            relatorioFichaCliente(Me, False)
        End If

    End Sub

    Private Sub ImprimirAFichaSelecionadaDoClienteToolStripMenuItemClick(sender As System.Object, e As System.EventArgs) Handles imprimirAFichaSelecionadaDoClienteToolStripMenuItem.Click

        Dim tela As String = "Ficha do cliente"
        Dim permissao As String = "Relatório da ficha do cliente"
        Dim possui_permissao As Boolean = possuiPermissao(tela, permissao)

        If possui_permissao Then
            relatorioFichaCliente(Me, True)
        End If

    End Sub

    Private Sub ToolStripMenuItem2Click(sender As System.Object, e As System.EventArgs) Handles toolStripMenuItem2.Click
        Dim parcelas As IList = New ArrayList
        Dim num_registros As Integer

        ' The loop stops at the first row whose code is empty. For rows coded 10 "Sim", 11 "Não",
        ' 12 "Sim", then a blank row, the list becomes ["10", "12"].
        num_registros = Grid1.Rows.Count - 1

        For ni = 0 To num_registros
            If Grid1.Rows.Item(ni).Cells.Item(0).Value.ToString = "" Then
                Exit For
            End If
            ' Only the exact text "Sim" counts as marked. Codes are collected as strings.
            If Grid1.Rows.Item(ni).Cells.Item(1).Value.ToString = "Sim" Then
                parcelas.Add(Grid1.Rows.Item(ni).Cells.Item(0).Value.ToString)
            End If
        Next

        ' With nothing marked, the generator is not called and the user is told to select
        ' installments. The next two handlers collect rows the same way and pass the list to a
        ' different generator.
        If parcelas.Count > 0 Then
            gerarCarneModeloUm(parcelas)
        Else
            MsgBox("Selecione uma ou várias parcelas para gerar o carnê de pagamento!", MsgBoxStyle.Information, "Controle de lojas")
        End If

    End Sub

    Private Sub ToolStripMenuItem3Click(sender As System.Object, e As System.EventArgs) Handles toolStripMenuItem3.Click

        Dim parcelas As IList = New ArrayList
        Dim num_registros As Integer

        num_registros = Grid1.Rows.Count - 1

        For ni = 0 To num_registros
            If Grid1.Rows.Item(ni).Cells.Item(0).Value.ToString = "" Then
                Exit For
            End If
            If Grid1.Rows.Item(ni).Cells.Item(1).Value.ToString = "Sim" Then
                parcelas.Add(Grid1.Rows.Item(ni).Cells.Item(0).Value.ToString)
            End If
        Next

        If parcelas.Count > 0 Then
            gerarCarneModeloDois(parcelas)
        Else
            MsgBox("Selecione uma ou várias parcelas para gerar o carnê de pagamento!", MsgBoxStyle.Information, "Controle de lojas")
        End If
    End Sub

    Private Sub ImprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItemClick(sender As System.Object, e As System.EventArgs) Handles imprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItem.Click
        Dim parcelas As IList = New ArrayList
        Dim num_registros As Integer

        num_registros = Grid1.Rows.Count - 1

        For ni = 0 To num_registros
            If Grid1.Rows.Item(ni).Cells.Item(0).Value.ToString = "" Then
                Exit For
            End If
            If Grid1.Rows.Item(ni).Cells.Item(1).Value.ToString = "Sim" Then
                parcelas.Add(Grid1.Rows.Item(ni).Cells.Item(0).Value.ToString)
            End If
        Next

        If parcelas.Count > 0 Then
            gerarNotaPromissoria(parcelas)
        Else
            MsgBox("Selecione uma ou várias parcelas para gerar as notas promissórias!", MsgBoxStyle.Information, "Controle de lojas")
        End If
    End Sub

    Private Sub ToolStripMenuItem4Click(sender As System.Object, e As System.EventArgs) Handles toolStripMenuItem4.Click
        Dim num_registros As Integer
        Dim leitor As DbDataReader = Nothing

        Try
            ' Unlike the collectors above, this handler prints each marked installment inside the
            ' loop, running one query per row.
            num_registros = Grid1.Rows.Count - 1

            For ni = 0 To num_registros
                If Grid1.Rows.Item(ni).Cells.Item(0).Value.ToString = "" Then
                    Exit For
                End If
                If Grid1.Rows.Item(ni).Cells.Item(1).Value.ToString = "Sim" Then

                    ' The join on conta_receber.ncliente pulls the client's interest percentage
                    ' and identity next to the installment fields. Each column is aliased so the
                    ' reader can be indexed by name below.
                    instrucaoSQL = "select cliente.npercentual_juros as percentualJuros, " + _
                                    "cliente.ncodigo as codigoCliente, " + _
                                    "cliente.cfantasia as nomeCliente, " + _
                                    "cliente.ccnpj as cpfCliente, " + _
                                    "conta_receber.cnumero as numeroDocumento, " + _
                                    "conta_receber.cparcela as parcela, " + _
                                    "conta_receber.dvencimento as vencimento, " + _
                                    "conta_receber.nvalor_atual as valor, " + _
                                    "conta_receber.demissao as emissao, " + _
                                    "conta_receber.ncodigo as idConta " + _
                                    "from conta_receber , cliente where conta_receber.ncodigo = " & CLng(Grid1.Rows.Item(ni).Cells.Item(0).Value.ToString) & Chr(32) + _
                                    " and conta_receber.ncliente = cliente.ncodigo"

                    leitor = selecionarSQL(instrucaoSQL)
                    leitor.Read()

                    ' Interest is the percentage applied to the current value. For example, 2 and
                    ' 150.00 give 3, which is stored as text and then formatted to two decimals
                    ' for printing.
                    Dim juros As String = (CDbl(leitor.Item("percentualJuros")) * CDbl(leitor.Item("valor"))) / 100
                    Dim codigoCliente As String = leitor.Item("codigoCliente").ToString
                    Dim nomeCliente As String = leitor.Item("nomeCliente").ToString
                    Dim cpfCliente As String = leitor.Item("cpfCliente").ToString
                    Dim numeroDocumento As String = leitor.Item("numeroDocumento").ToString
                    Dim parcela As String = leitor.Item("parcela").ToString
                    ' Both dates are reformatted to two-digit day, month and year for the printed
                    ' output.
                    Dim vencimento As String = formatarData(leitor.Item("vencimento").ToString, "dd/MM/yy")
                    Dim valor As String = FormatNumber(leitor.Item("valor"), 2)
                    Dim emissao As String = formatarData(leitor.Item("emissao").ToString, "dd/MM/yy")
                    Dim valorJuros As String = FormatNumber(juros, 2)
                    Dim idConta As String = leitor.Item("idConta").ToString

                    imprimirCarneZebra(codigoCliente, nomeCliente, cpfCliente, numeroDocumento, parcela, vencimento, valor, emissao, valorJuros, idConta)

                    ' The reader is closed before the next iteration opens a new one with the next
                    ' query.
                    leitor.Close()
                End If
            Next
        Catch ex As Exception
            ' An error ends the whole loop. Installments printed before the failure stay printed,
            ' and the rest are skipped.
            mostrarErro(ex)
            ' The reader is closed here as well, so one left open by a failed row is still
            ' released.
            If Not leitor Is Nothing Then
                leitor.Close()
            End If
        End Try
    End Sub

    Private Sub ImprimirEnvelopeToolStripMenuItemClick(sender As System.Object, e As System.EventArgs) Handles imprimirEnvelopeToolStripMenuItem.Click
        ' Uses the form's codigo_cliente field, the same client code the purchase report below
        ' relies on.
        gerarEnvelope(codigo_cliente)
    End Sub

    Private Sub RelatórioDeComprasDoClienteToolStripMenuItemClick(sender As System.Object, e As System.EventArgs) Handles relatórioDeComprasDoClienteToolStripMenuItem.Click
        Dim tela As String = "Relatórios"
        Dim permissao As String = "Relatório de compra do cliente"
        Dim possui_permissao As Boolean = possuiPermissao(tela, permissao)

        If possui_permissao Then
            FrmSelecionaPeriodo.ShowDialog()
            ' The report runs only when the period dialog leaves both values as valid dates, for
            ' example after the user picks a start and an end date. Otherwise nothing is printed.
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                ' The client name shown in Text2 is passed along with the code and both dates.
                relatorioComprasCliente(codigo_cliente, Text2.Text, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            ' The dialog is disposed even when no report ran, so the next use starts without the
            ' previous period.
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

End Class
