''' <summary>
''' Copies the ticked instalments of the client file into its own grid when the form loads, and
''' totals three of their columns into Text1 to Text3. On OK it checks the required combos and, for
''' the credit payment form, the client's credit balance. It then asks once for confirmation and
''' records one payment per grid row through realizarBaixa, in grid order. The first row that fails
''' ends the handler, so the receipt, the refresh of the client file and the closing happen only
''' after every row has succeeded. codigoCliente must be set before Load, which uses it for the
''' credit warning.
''' </summary>
Public Class FrmBaixaContaReceberGrupo
    ' Receives in full every instalment marked "Sim" in FrmFichaDoCliente.Grid1, each for its total
    ' with the interest calcularJurosCliente gave it in the client's file, with one payment form,
    ' bank, account and document. realizarBaixa records each payment.
    Public codigoCliente As String

    ''' <summary>
    ''' Source cells 6, 7 and 8 become this grid's columns 4, 5 and 6, which the totals below sum.
    ''' CmdOk_Click takes column 6 as each row's amount, and takes columns 2 and 3 (source cells 9
    ''' and 10) for the receipt.
    ''' </summary>
    Private Sub mostrarParcelas()
        ' The client's file keeps blank padding rows after the data rows, so the first empty code
        ' ends the list.
        For Each linha As DataGridViewRow In FrmFichaDoCliente.Grid1.Rows
            If linha.Cells(0).Value.ToString = "" Then Exit For
            If linha.Cells(1).Value.ToString = "Sim" Then
                Grid1.Rows.Add(linha.Cells(0).Value.ToString, formatarData(linha.Cells(3).Value.ToString), linha.Cells(9).Value.ToString, linha.Cells(10).Value.ToString,
                               linha.Cells(6).Value.ToString, linha.Cells(7).Value.ToString, linha.Cells(8).Value.ToString)
            End If
        Next
        ' Text3, the column-6 total, is the figure checked against the credit balance and printed
        ' as the amount received.
        Text1.Text = FormatCurrency(somarGrid(Grid1, 4), 2)
        Text2.Text = FormatCurrency(somarGrid(Grid1, 5), 2)
        Text3.Text = FormatCurrency(somarGrid(Grid1, 6), 2)
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try
            If Combo1.Text = "" Or Combo3.Text = "" Then
                MsgBox("Verifique se os campos obrigatórios foram preenchidos corretamente!", MsgBoxStyle.Information, "Controle de lojas")
            ElseIf Combo1.Text = config.formaDePagamentoCredito And CDbl(Text3.Text) > getSaldoCredorCliente(codigoCliente) Then
                ' With the credit form the whole group total must fit the balance: a total of
                ' 150,00 against a balance of 100,00 shows this message and records nothing.
                MsgBox(msgCreditoClienteInsuficiente, MsgBoxStyle.Information, "Controle de lojas")
            ElseIf MsgBox("Confirma a baixa das " & Grid1.Rows.Count & " parcelas selecionadas?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                ' One flag serves every row: "1" when the compensation date is today or earlier,
                ' "0" when it is later.
                Dim compensado As String = IIf(DTPicker1.Value.Date <= Today, "1", "0").ToString
                Dim momento As Date = Now
                Dim documentos As New List(Of String)
                For Each linha As DataGridViewRow In Grid1.Rows
                    ' Each payment is a second after the previous one, so they keep their order.
                    Dim data As String = Format(momento, "yyyy-MM-dd HH:mm:ss")
                    ' Each row is received for exactly its column-6 amount, so the same string
                    ' goes in as the value received, the total and the thirteenth argument.
                    Dim total As String = CStr(CDbl(linha.Cells(6).Value))
                    ' A False result stops here; rows already recorded stay recorded and the form
                    ' stays open.
                    If Not realizarBaixa(codigoCliente, linha.Cells(0).Value.ToString, total, total, data, "0", Combo1.Text, Combo3.Text, Combo2.Text, Text4.Text,
                                         Format(DTPicker1.Value, "yyyy-MM-dd"), data, total, compensado) Then
                        Exit Sub
                    End If
                    documentos.Add(linha.Cells(2).Value.ToString & " " & linha.Cells(3).Value.ToString)
                    ' Three rows starting at 10:00:00 are stamped 10:00:00, 10:00:01 and 10:00:02.
                    momento = momento.AddSeconds(1)
                Next
                If config.reciboBaixa AndAlso perguntarPorRecibo() Then
                    ' The fourth amount, which the single-instalment form uses for an unpaid
                    ' remainder, is zero because every row is paid in full.
                    imprimirReciboBaixa(Text1.Text, String.Join(", ", documentos), Text2.Text, FormatCurrency(0, 2), dataAtual(), Text3.Text)
                End If
                FrmFichaDoCliente.mostrarContasReceber()
                FrmFichaDoCliente.mostrarContasRecebidas()
                Me.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmBaixaContaReceberGrupo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmBaixaContaReceberGrupo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Image1.Image = SystemIcons.Information.ToBitmap()
        FrmFechamentoVendaVista.preencherListas(Combo1, Combo2, Combo3)
        If avisoDeSaldoCredorDeCliente(codigoCliente, Label10, Image1) Then
            Combo1.Text = config.formaDePagamentoCredito
        End If
        DTPicker1.Value = Today
        mostrarParcelas()
        Me.ActiveControl = Combo1
    End Sub
End Class
