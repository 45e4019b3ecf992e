Public Class FrmAnaliseVendaVendedor

    ' Sales analysis by salesperson: collects the period and the value bands (péssimo up to Text1,
    ' ruim Text3 to Text4, bom Text5 to Text6, ótimo above Text7) that relatorioAnaliseVendaVendedor
    ' reads from this form, together with Check1 (show the values beside the figures) and
    ' progressBar1 (one step per active employee).

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        If validacao(Me) Then relatorioAnaliseVendaVendedor(Me)
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmAnaliseVendaVendedor_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmAnaliseVendaVendedor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        DTPicker1.Value = Today()
        DTPicker2.Value = Today()
        Me.ActiveControl = DTPicker1
    End Sub

    ' The value boxes take digits and the comma only, and keep only a number when left.
    Private Sub Valor_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress, Text3.KeyPress, Text4.KeyPress, Text5.KeyPress, Text6.KeyPress, Text7.KeyPress
        tratarTextBox(CType(eventSender, TextBox), 2, eventArgs)
    End Sub

    Private Sub Valor_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave, Text3.Leave, Text4.Leave, Text5.Leave, Text6.Leave, Text7.Leave
        trata_saida_foco(CType(eventSender, TextBox), 3)
    End Sub

End Class
