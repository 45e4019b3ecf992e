''' <summary>
''' Shows and edits the cobs text of one baixa_conta_receber row: the load handler reads it into
''' Text5, and Command1 writes Text5 back to the same row and closes. Callers set nCodigoConta
''' first, because both handlers parse it as a Long for the where clause. Errors go to mostrarErro
''' and leave the form open.
''' </summary>
Public Class FrmMostraObsBaixaConta

    Public nCodigoConta As String

    Dim reader As System.Data.Common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            ' Doubling single quotes keeps the typed text inside the SQL literal, so O'Neil is
            ' sent as O''Neil.
            instrucaoSQL = "update baixa_conta_receber set cobs = '" + Text5.Text.Replace("'", "''") + "' where ncodigo = " + Long.Parse(nCodigoConta).ToString()
            executarSQL(instrucaoSQL)
            Close()
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub FrmMostraObsBaixaConta_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        reader = Nothing
        Try
            CentralizaForm(Me)
            instrucaoSQL = "select cobs from baixa_conta_Receber where baixa_conta_receber.ncodigo = " + Long.Parse(nCodigoConta).ToString()
            reader = selecionarSQL(instrucaoSQL)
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
