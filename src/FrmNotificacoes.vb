' Lists collection notices in a grid and lets the user edit one. The caller sets the two public
' fields before showing the form, and they choose the query. Load puts the date in the title when
' listing by day, then mostrarNotificacoes fills the grid. CmdAlterar opens
' FrmNotificacaoDeCobranca with the codes from columns 0 and 1 and reloads the grid when it
' closes.
Imports System.Data.Common
Public Class FrmNotificacoes

    ''' <summary>
    ''' With codigoCliente set (account screen) the window lists every collection notice of that
    ''' client; otherwise (main window's timer) it lists the notices of the day in data that are
    ''' still to be made (nnotificado = 1, "Não").
    ''' </summary>
    Public codigoCliente As String
    ''' <summary>
    ''' Date text read with CDate only when codigoCliente is empty; text that is not a date makes
    ''' CDate throw, and Load's Catch shows the error.
    ''' </summary>
    Public data As String

    ''' <summary>
    ''' Has no Catch, so errors reach Load or CmdAlterar, which show them; Finally still closes the
    ''' connection.
    ''' </summary>
    Private Sub mostrarNotificacoes()
        Dim conexao As DbConnection = getConexao()
        Try
            Grid1.Rows.Clear()
            Dim comando As DbCommand
            ' A Nothing string compares equal to "" in Visual Basic, so an unset codigoCliente
            ' also lists by day.
            If codigoCliente <> "" Then
                comando = criarComando(conexao, "select n.ncodigo,n.ncliente,n.ddata_notificacao,c.cfantasia,n.nnotificado,n.cobs from notificacao_cobranca n join cliente c on c.ncodigo = n.ncliente " & _
                                       "where n.ncliente = @p0 order by n.ddata_notificacao desc, n.ncodigo desc", CInt(codigoCliente))
            Else
                comando = criarComando(conexao, "select n.ncodigo,n.ncliente,n.ddata_notificacao,c.cfantasia,n.nnotificado,n.cobs from notificacao_cobranca n join cliente c on c.ncodigo = n.ncliente " & _
                                       "where n.ddata_notificacao = @p0 and n.nnotificado = 1 order by c.cfantasia, n.ncodigo", CDate(data))
            End If
            Dim reader As DbDataReader = comando.ExecuteReader()
            While reader.Read()
                ' nnotificado 0 is "Sim" and 1 is "Não", as FrmNotificacaoDeCobranca stores it.
                Dim row() As String = {reader("ncodigo").ToString,
                                       reader("ncliente").ToString,
                                       formatarData(reader("ddata_notificacao").ToString),
                                       reader("cfantasia").ToString,
                                       IIf(reader("nnotificado").ToString = "0", "Sim", "Não").ToString,
                                       reader("cobs").ToString}
                Grid1.Rows.Add(row)
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 15)
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub CmdAlterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdAlterar.Click
        Try
            ' Padding rows have an empty code in cell 0 and hold no notice.
            If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
            With FrmNotificacaoDeCobranca
                .binclusao = False
                .codigo_notificacao = Grid1.CurrentRow.Cells(0).Value.ToString
                .codigo_cliente = Grid1.CurrentRow.Cells(1).Value.ToString
                .ShowDialog()
                .Dispose()
            End With
            ' The reload shows the edit; in the day list, a notice changed to "Sim" drops out
            ' because the query keeps only nnotificado = 1.
            mostrarNotificacoes()
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmNotificacoes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Try
            If codigoCliente = "" Then Me.Text = "Notificações de cobrança de " & data
            mostrarNotificacoes()
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Grid1
    End Sub

End Class
