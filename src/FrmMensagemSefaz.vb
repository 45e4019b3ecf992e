Public Class FrmMensagemSefaz
    ' Lists the tax office messages that verificarMensagemSefazSat copied from the SAT sale
    ' returns, unread ones first. Opening the list is reading them: once shown, every unread
    ' message (clido 'F') is marked as read ('T'), so verificarMensagemSefazNaoLido stops asking.

    Dim reader As System.Data.Common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub mostrarDados()
        reader = Nothing
        Try
            Grid1.Rows.Clear()

            instrucaoSQL = "select ncodigo, ddata, nvenda, cmensagem, clido from mensagem_sefaz order by clido = 'F' desc, ncodigo desc"
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                Dim array(4) As String
                array(0) = reader("ncodigo").ToString
                array(1) = formatarData(reader("ddata").ToString)
                array(2) = reader("nvenda").ToString
                array(3) = reader("cmensagem").ToString
                array(4) = IIf(reader("clido").ToString = "F", "Não", "Sim")
                Grid1.Rows.Add(array)
            End While
            reader.Close()

            executarSQL("update mensagem_sefaz set clido = 'T' where clido = 'F'")
        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Close()
    End Sub

    Private Sub FrmMensagemSefaz_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmMensagemSefaz_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        mostrarDados()
    End Sub

End Class
