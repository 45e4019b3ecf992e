''' <summary>
''' Shows and edits the cobs text of one conta_receber row, loading it into Text5 on open and
''' writing it back on Command1 before closing. nCodigoConta must hold a numeric code before the
''' form loads. Parse or database errors go to mostrarErro.
''' </summary>
Public Class FrmMostraObs

    Public nCodigoConta As String

    Dim reader As System.Data.Common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            instrucaoSQL = "update conta_receber set cobs = '" + Text5.Text.Replace("'", "''") + "' where ncodigo =" + Long.Parse(nCodigoConta).ToString()
            executarSQL(instrucaoSQL)
            Close()
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub FrmMostraObs_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        reader = Nothing
        Try
            CentralizaForm(Me)
            instrucaoSQL = "select cobs from conta_Receber where conta_receber.ncodigo = " + Long.Parse(nCodigoConta).ToString()
            reader = selecionarSQL(instrucaoSQL)
            ' The result of Read is not checked, so a code with no matching row makes the next
            ' line throw, and the Catch reports it.
            reader.Read()
            Text5.Text = reader("cobs").ToString
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If Not reader Is Nothing Then
                reader.Close()
            End If

        End Try
    End Sub

End Class
