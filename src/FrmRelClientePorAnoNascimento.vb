''' <summary>
''' Collects a start and end birth year for a client report; on OK, the form is checked by validacao
''' and, only if that passes, both year texts go to relatorioClientesPorIdade.
''' </summary>
Public Class FrmRelClientePorAnoNascimento

    Public impressoEtiquetas As Boolean

    Private Sub anoFinalText_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles anoFinalText.Leave
        ' Both year boxes get the same leave-focus handling with the same argument.
        Call trata_saida_foco(anoFinalText, 3)
    End Sub

    Private Sub anoInicialText_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles anoInicialText.Leave
        Call trata_saida_foco(anoInicialText, 3)
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdOk.Click
        If validacao(Me) Then
            ' The years are passed as raw text, in start-then-end order.
            relatorioClientesPorIdade(anoInicialText.Text, anoFinalText.Text)
        End If
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmRelClientePorAnoNascimento_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles Me.KeyPress
        ' Key presses on the form go to the shared tratarTeclas routine.
        Call tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmRelClientePorAnoNascimento_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Call CentralizaForm(Me)
    End Sub
End Class
