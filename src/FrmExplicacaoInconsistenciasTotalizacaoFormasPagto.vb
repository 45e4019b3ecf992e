Public Class FrmExplicacaoInconsistenciasTotalizacaoFormasPagto
    ' Callers read checkBox1 after ShowDialog: checked means the payment-method totals are wanted
    ' in the report even knowing they may not match the sales total. The default instance is not
    ' disposed by them, so the last choice stays ticked.

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Close()
    End Sub

    Private Sub FrmExplicacaoInconsistenciasTotalizacaoFormasPagto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmExplicacaoInconsistenciasTotalizacaoFormasPagto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Me.ActiveControl = CmdOk
    End Sub

End Class
