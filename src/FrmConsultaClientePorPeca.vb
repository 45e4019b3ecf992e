Imports System.Data.Common

Public Class FrmConsultaClientePorPeca

    ' Lists the open conditionals (prova.nfinalizada = 0) holding the piece codigoDaPeca, the same
    ' ones FrmLocalizarProvaProduto counted, with the client and where the piece stands in each.
    ' The chosen conditional's code goes back in nRetorno; closing without a choice leaves 0.

    Public codigoDaPeca As String

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            ' The lowest ndevolvido of the piece's items tells whether one is still with the client.
            Dim comando As DbCommand = criarComando(conexao,
                "select p.ncodigo, c.cfantasia, p.ddata, p.dvencimento, min(ip.ndevolvido) as ndevolvido" &
                " from prova p join cliente c on c.ncodigo = p.ncliente join item_da_prova ip on ip.nprova = p.ncodigo" &
                " where ip.npeca = @p0 and p.nfinalizada = 0" &
                " group by p.ncodigo, c.cfantasia, p.ddata, p.dvencimento order by p.ncodigo", CInt(codigoDaPeca))
            Dim reader As DbDataReader = comando.ExecuteReader()
            While reader.Read
                Dim linha(4) As String
                linha(0) = reader("ncodigo").ToString
                linha(1) = reader("cfantasia").ToString
                linha(2) = formatarData(reader("ddata").ToString)
                linha(3) = formatarData(reader("dvencimento").ToString)
                Select Case CInt(reader("ndevolvido"))
                    Case 0
                        linha(4) = "Com o cliente"
                    Case 1
                        linha(4) = "Devolvida"
                    Case Else
                        linha(4) = "Vendida"
                End Select
                Grid1.Rows.Add(linha)
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 15)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub confirmarSelecao()
        ' Blank filler rows cannot be chosen.
        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
            nRetorno = CInt(Grid1.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        confirmarSelecao()
    End Sub

    Private Sub Grid1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        confirmarSelecao()
    End Sub

    Private Sub Grid1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        ' Enter picks the row instead of moving down.
        If eventArgs.KeyCode = Keys.Enter Then
            eventArgs.Handled = True
            confirmarSelecao()
        End If
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub FrmConsultaClientePorPeca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        nRetorno = 0
        mostra_dados()
        Me.ActiveControl = Grid1
    End Sub

End Class
