' Dialog that loads status descriptions, ordered by ncodigo, into ComboSituacao and returns the
' choice in cStituacao. OK copies the combo text and closes. Cancel closes and leaves cStituacao
' empty, so the caller reads it after the form closes.
Imports npgsql
Public Class FrmSelecionarSituacaoCliente
    Public cStituacao As String
    Dim reader As common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub CancelarButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelarButton.Click
        Me.Close()
    End Sub


    Private Sub FrmSelecionarSituacaoCliente_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        reader = Nothing
        Try
            CentralizaForm(Me)

            ' carrega o comboSituacao
            ComboSituacao.Items.Clear()

            reader = selecionarSQL("select cdescricao from status order by ncodigo")
            While reader.Read()
                ComboSituacao.Items.Add(reader("cdescricao").ToString())
            End While
            reader.Close()


            ' If the status table has no rows, this throws and the Catch block reports the error.
            ComboSituacao.SelectedIndex = 0
            ' Cleared on load so only OKButton can give it a value.
            cStituacao = ""

        Catch ex As Exception
            mostrarErro(ex)
            ' Reader stays Nothing if selecionarSQL itself threw.
            If reader IsNot Nothing Then
                reader.close()
            End If
        End Try
    End Sub

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        cStituacao = ComboSituacao.Text
        Me.Close()
    End Sub
    Private Sub FrmSelecionarSituacaoClienteKeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(e)
    End Sub
End Class
