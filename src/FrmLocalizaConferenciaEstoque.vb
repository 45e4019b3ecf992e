Imports System.Data.Common
Public Class FrmLocalizaConferenciaEstoque

    ' Lists the stock counts of the period with their conferente, the pieces counted and the
    ' number of pieces whose counted quantity differs from the expected one
    ' (view_conferencia_estoque). Visualizar opens the count in FrmConferenciaEstoque and Imprimir
    ' prints its inconsistencies.

    Private Sub formata_Grid()
        ' Every column but the conferente name in column 2 is centred; the name keeps the grid's
        ' default alignment.
        For ni As Integer = 0 To 4
            If ni <> 2 Then
                Grid1.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                Grid1.Columns(ni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        Next
        criarLinhasBranco(Grid1, 14)
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            ' The row index is read before Rows.Clear, which drops the current row, so
            ' selecionarLinhaGrid can put the cursor back on the same position after the reload.
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            conexao = getConexao()
            ' The left join keeps counts that have no conferente, with an empty name cell.
            ' coalesce turns a count with no pieces into 0, which CInt below needs because it
            ' cannot convert a database null; count(*) already gives 0 when a count has no
            ' inconsistencies. Both dates are inclusive, and .Date drops the pickers' time.
            Dim reader As DbDataReader = criarComando(conexao, "select c.ncodigo, c.ddata, f.cnome," &
                " (select coalesce(sum(p.nqtde_registrada), 0) from peca_conferencia_estoque p where p.nconferencia_estoque = c.ncodigo) as conferidas," &
                " (select count(*) from view_conferencia_estoque v where v.codigo_conferencia = c.ncodigo) as inconsistencias" &
                " from conferencia_estoque c left join funcionario f on f.ncodigo = c.nfuncionario" &
                " where c.ddata between @p0 and @p1 order by c.ddata, c.ncodigo", DTPicker1.Value.Date, DTPicker2.Value.Date).ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(reader("ncodigo").ToString, formatarData(reader("ddata").ToString), reader("cnome").ToString,
                    CInt(reader("conferidas")).ToString, reader("inconsistencias").ToString)
            End While
            ' The reader is closed before the connection, which the Finally block closes even when
            ' the query fails.
            reader.Close()

            criarLinhasBranco(Grid1, 14)
            selecionarLinhaGrid(Grid1, linha)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub chamarConferencia()
        ' A row with an empty code holds no record, so nothing is opened.
        If Grid1.CurrentRow Is Nothing OrElse Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        ' binclusao False and the code are set before ShowDialog so the form opens the existing
        ' count; Dispose afterwards makes the next use of the default instance start fresh.
        FrmConferenciaEstoque.binclusao = False
        FrmConferenciaEstoque.codigo = Grid1.CurrentRow.Cells(0).Value.ToString
        FrmConferenciaEstoque.ShowDialog()
        FrmConferenciaEstoque.Dispose()
    End Sub

    ''' <summary>
    ''' Imprimir prints the inconsistency report for the selected count, with the same empty-row
    ''' guard as chamarConferencia.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If Grid1.CurrentRow Is Nothing OrElse Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        relatorioInconsistenciaConferenciaEstoque(Grid1.CurrentRow.Cells(0).Value.ToString)
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        chamarConferencia()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmLocalizaConferenciaEstoque_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaConferenciaEstoque_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        ' The period starts on the first day of the current month; the pickers reload the list.
        DTPicker1.Value = Today.AddDays(1 - Today.Day)
        DTPicker2.Value = Today
        mostra_dados()
        Me.ActiveControl = Grid1
    End Sub

    Private Sub Periodo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPicker1.ValueChanged, DTPicker2.ValueChanged
        mostra_dados()
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarConferencia()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Marking Enter handled keeps the grid from moving to the next row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

End Class
