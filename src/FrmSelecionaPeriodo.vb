Public Class FrmSelecionaPeriodo
    ' The chosen period as dd/MM/yyyy text, filled only by Ok. Both stay empty when the user
    ' cancels, which is how callers (IsDate or <> "") tell that nothing was chosen.
    Public data_base As String
    Public data_teto As String

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        data_base = Format(DTPicker1.Value, "dd/MM/yyyy")
        data_teto = Format(DTPicker2.Value, "dd/MM/yyyy")
        Me.Close()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmSelecionaPeriodo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmSelecionaPeriodo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' Some callers show the same instance again without disposing it, and Load runs on every
        ' ShowDialog, so a cancel here never returns the period chosen the time before.
        data_base = ""
        data_teto = ""
        DTPicker1.Value = Today()
        DTPicker2.Value = Today()
        Me.ActiveControl = DTPicker1
    End Sub

End Class
