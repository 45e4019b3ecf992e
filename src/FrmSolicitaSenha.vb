''' <summary>
''' Asks for a password. Load clears both senha and the box each time the form is shown, Ok copies
''' the typed text into senha, and Sair closes leaving senha empty, so a confirmed empty box looks
''' the same to the caller as a cancel.
''' </summary>
Public Class FrmSolicitaSenha
    ' Holds what was typed when Ok is pressed; empty means the user cancelled.
    Public senha As String

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        senha = Text1.Text
        Me.Close()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmSolicitaSenha_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmSolicitaSenha_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        senha = ""
        Text1.Text = ""
        Me.ActiveControl = Text1
    End Sub

End Class
