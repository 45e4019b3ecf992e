Imports System.Data.Common
Public Class FrmLocalizaDevolucaoVenda


    Private Sub formata_Grid()
        ' Columns 0 to 3 (code, date, number and sale) are centred; column 6, the value, is
        ' right-aligned.
        For i As Integer = 0 To 3
            Grid1.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 15)
    End Sub

    ''' <summary>
    ''' Lists, newest first, the sale returns whose sale client or credited client contains the text typed
    ''' in Text1, or whose return or sale code is that number, keeping the selected position.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            ' The position is captured before Rows.Clear removes the current row, so
            ' selecionarLinhaGrid can restore it after the reload.
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            Dim numero As Integer
            ' Text that is not a whole number, such as abc or an empty box, becomes -1, so the
            ' query always gets an integer for the code comparisons and the name patterns decide
            ' the match. Example: typing 8 lists return 8, the returns of sale 8, and any return
            ' whose client names contain 8.
            If Not Integer.TryParse(Trim(Text1.Text), numero) Then numero = -1
            conexao = getConexao()
            ' The sale's client is an inner join and the credited client a left join. A return
            ' with no credited client is still listed, with an empty credor cell, since
            ' DBNull.ToString gives an empty string. An empty box gives %%, which matches every
            ' non-null sale client name.
            Dim reader As DbDataReader = criarComando(conexao, "select dv.ncodigo, dv.ddata, dv.cnumero, dv.nvenda, c.cfantasia as cliente, cc.cfantasia as credor, dv.nvalor" &
                " from devolucao_venda dv join venda v on v.ncodigo = dv.nvenda join cliente c on c.ncodigo = v.ncliente left join cliente cc on cc.ncodigo = dv.ncliente_credor" &
                " where c.cfantasia ilike @p0 or cc.cfantasia ilike @p0 or dv.ncodigo = @p1 or dv.nvenda = @p1" &
                " order by dv.ddata desc, dv.ncodigo desc", "%" & Trim(Text1.Text) & "%", numero).ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(reader("ncodigo").ToString, formatarData(reader("ddata").ToString), reader("cnumero").ToString, reader("nvenda").ToString,
                               reader("cliente").ToString, reader("credor").ToString, FormatCurrency(reader("nvalor"), 2))
            End While
            reader.Close()

            criarLinhasBranco(Grid1, 15)
            selecionarLinhaGrid(Grid1, linha)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        chamarDevolucao()
    End Sub

    ''' <summary>Opens the selected return for changes and lists the returns again afterwards.</summary>
    Private Sub chamarDevolucao()
        ' A row with an empty code holds no record, so nothing is opened.
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        FrmAberturaDevolucaoVenda.binclusao = False
        ' The flag and the code are set before ShowDialog so FrmAberturaDevolucaoVenda opens this
        ' return; Dispose makes the next call build a new default instance.
        FrmAberturaDevolucaoVenda.codigoDevolucaoVenda = Grid1.CurrentRow.Cells(0).Value.ToString
        FrmAberturaDevolucaoVenda.ShowDialog()
        FrmAberturaDevolucaoVenda.Dispose()
        ' Reloading keeps the grid in step with whatever was changed in the return.
        mostra_dados()
    End Sub

    Private Sub FrmLocalizaDevolucaoVenda_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaDevolucaoVenda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        mostra_dados()
        ' Focus starts in the search box; every change there reloads through Text1_TextChanged.
        Me.ActiveControl = Text1
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        mostra_dados()
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarDevolucao()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Marking Enter handled keeps the grid from moving to the next row.
        If e.KeyCode = Keys.Enter Then
            ' Opening a return is left to Command4 and double-click.
            e.Handled = True
        End If
    End Sub

End Class
