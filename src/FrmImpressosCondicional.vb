Public Class FrmImpressosCondicional

    ''' <summary>
    ''' Code of the prova whose slip is printed. Set before ShowDialog.
    ''' </summary>
    Public codigoCondicional As String

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click

        'Comprovante da condicional modelo 1
        If radioButton1.Checked = True Then

            relatorioComprovanteCondicionalModeloUm(codigoCondicional)

            'Comprovante da condicional modelo 2 (duas vias)
        ElseIf radioButton2.Checked = True Then

            relatorioComprovanteCondicionalModeloDois(codigoCondicional)

        End If

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmImpressosCondicional_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Me.ActiveControl = radioButton1
    End Sub

End Class
