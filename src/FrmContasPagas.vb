Imports System.Data.Common

Public Class FrmContasPagas
    ' Payments of payables made in the period, one row per baixa, from function_contas_pagas.
    ' FrmMostraBaixaContaPaga reads the current row: cell 0 holds the bill's code and cell 1 its
    ' kind ('COMPRAS' or 'DIVERSO'), which picks the baixa table.

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim conexao As DbConnection = Nothing
        Dim total As Double = 0
        Try
            Grid1.Rows.Clear()

            conexao = getConexao()
            ' The end moment is the last instant of the final day, so its payments are included.
            Dim reader As DbDataReader = criarComando(conexao, "select * from function_contas_pagas(@p0, @p1) order by data_baixa, nome_fornecedor",
                                                      DTPicker1.Value.Date, DTPicker2.Value.Date.AddDays(1).AddSeconds(-1)).ExecuteReader()
            While reader.Read
                Dim array(7) As String
                array(0) = reader("codigo_conta").ToString
                array(1) = reader("tipo").ToString
                array(2) = reader("nome_fornecedor").ToString
                array(3) = formatarData(reader("vencimento").ToString)
                array(4) = formatarData(reader("data_baixa").ToString)
                array(5) = reader("docto").ToString
                array(6) = reader("parcela").ToString
                array(7) = FormatCurrency(reader("total"), 2)
                Grid1.Rows.Add(array)
                total += CDbl(reader("total"))
            End While
            reader.Close()

            criarLinhasBranco(Grid1, 15)
            Text1.Text = FormatCurrency(total, 2)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub formata_Grid()
        For Each coluna As Integer In New Integer() {0, 3, 4, 5, 6}
            Grid1.Columns(coluna).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid1.Columns(coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 15)
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Close()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Marking Enter handled keeps the grid from moving to the next row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmContasPagas_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmContasPagas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        DTPicker1.Value = Today()
        DTPicker2.Value = Today()
        formata_Grid()
        Text1.Text = FormatCurrency(0, 2)
        Me.ActiveControl = DTPicker1
    End Sub

End Class
