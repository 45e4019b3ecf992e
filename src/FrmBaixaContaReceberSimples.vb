''' <summary>
''' Receives one instalment. Load fills the payment combos, may preselect the credit form and puts
''' focus on Text1. OK validates, confirms and records the payment through realizarBaixa. Only when
''' realizarBaixa returns True does it offer the receipt, refresh the client file's two lists and
''' close; otherwise the form stays open. codigoCliente and linhaSelecionada must be set before the
''' form is shown.
''' </summary>
Public Class FrmBaixaContaReceberSimples
    ' Receives one instalment marked in FrmFichaDoCliente.Grid1 (row linhaSelecionada). The caller
    ' fills Text5 (current value), Text6 (interest from calcularJurosCliente) and Text3 (total with
    ' interest); Text1, the value received, starts at that total. realizarBaixa records the payment
    ' in baixa_conta_receber (read by the cash closing per account) and updates conta_receber.
    Public codigoCliente As String
    ''' <summary>
    ''' Row index into FrmFichaDoCliente.Grid1, read only when OK is pressed, so that grid must
    ''' still hold the same row order at that moment.
    ''' </summary>
    Public linhaSelecionada As Integer

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try
            If Combo1.Text = "" Or Combo3.Text = "" Or Not IsNumeric(Text1.Text) Then
                MsgBox("Verifique se os campos obrigatórios foram preenchidos corretamente!", MsgBoxStyle.Information, "Controle de lojas")
            ElseIf Combo1.Text = config.formaDePagamentoCredito And CDbl(Text1.Text) > getSaldoCredorCliente(codigoCliente) Then
                ' Unlike the group form, the credit check uses the value received, not the total
                ' with interest.
                MsgBox(msgCreditoClienteInsuficiente, MsgBoxStyle.Information, "Controle de lojas")
            ElseIf MsgBox("Confirma a baixa desta parcela?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                Dim linha As DataGridViewRow = FrmFichaDoCliente.Grid1.Rows(linhaSelecionada)
                Dim valorAtual As Double = CDbl(Text5.Text)
                Dim valorBaixa As Double = CDbl(Text1.Text)
                ' The same timestamp fills both date-time arguments of realizarBaixa.
                Dim momento As String = Format(Now, "yyyy-MM-dd HH:mm:ss")
                Dim compensado As String = IIf(DTPicker1.Value.Date <= Today, "1", "0").ToString
                ' The value received and the total with interest go in separately, so a payment
                ' may fall short of the total or exceed it; Option1 makes the sixth argument "0",
                ' otherwise it is "1".
                If realizarBaixa(codigoCliente, linha.Cells(0).Value.ToString, CStr(valorBaixa), CStr(CDbl(Text3.Text)), momento, IIf(Option1.Checked, "0", "1").ToString,
                                 Combo1.Text, Combo3.Text, Combo2.Text, Text4.Text, Format(DTPicker1.Value, "yyyy-MM-dd"), momento, CStr(valorBaixa), compensado) Then
                    If config.reciboBaixa AndAlso perguntarPorRecibo() Then
                        ' Receipt amounts for a current value of 100,00: receiving 120,00 gives
                        ' 20,00 in the third slot and 0,00 in the fourth. Receiving 80,00 gives
                        ' 0,00 in the third and, only with Option1 checked, 20,00 in the fourth.
                        imprimirReciboBaixa(FormatCurrency(valorAtual, 2), linha.Cells(9).Value.ToString & " " & linha.Cells(10).Value.ToString,
                                            FormatCurrency(Math.Max(valorBaixa - valorAtual, 0), 2), FormatCurrency(IIf(Option1.Checked, Math.Max(valorAtual - valorBaixa, 0), 0), 2),
                                            dataAtual(), FormatCurrency(valorBaixa, 2))
                    End If
                    FrmFichaDoCliente.mostrarContasReceber()
                    FrmFichaDoCliente.mostrarContasRecebidas()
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

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        tratarTextBox(Text1, 2, eventArgs)
    End Sub

    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        trata_saida_foco(Text1, 2)
    End Sub

    Private Sub FrmBaixaContaReceberSimples_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmBaixaContaReceberSimples_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Image1.Image = SystemIcons.Information.ToBitmap()
        FrmFechamentoVendaVista.preencherListas(Combo1, Combo2, Combo3)
        If avisoDeSaldoCredorDeCliente(codigoCliente, Label10, Image1) Then
            Combo1.Text = config.formaDePagamentoCredito
        End If
        DTPicker1.Value = Today
        Me.ActiveControl = Text1
    End Sub
End Class
