Imports System.Data.Common
Public Class FrmLocalizaDevolucaoCompra


    Private Sub formata_Grid()
        ' Code and date are centred and the value in column 5 is right-aligned; column 2 holds the
        ' purchase code.
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 15)
    End Sub

    ''' <summary>
    ''' Lists the purchase returns whose supplier name or note number contains the text typed in
    ''' Text1, or whose own or purchase code is that text, newest first, keeping the selected
    ''' position.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            ' The index is saved before Rows.Clear discards the current row, so
            ' selecionarLinhaGrid can return the cursor to the same position after reloading.
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            conexao = getConexao()
            ' A return reaches its supplier through its purchase, so a return whose purchase or
            ' supplier row is missing is not listed. @p1 is compared as text with both codes.
            ' Example: typing 35 lists return 35 and every return of purchase 35, along with any
            ' return whose supplier or note number contains 35.
            Dim reader As DbDataReader = criarComando(conexao, "select d.ncodigo, d.ddata, d.ncompra, f.cfantasia, d.cnumero, d.nvalor" &
                " from devolucao_compra d join compra c on c.ncodigo = d.ncompra join fornecedor f on f.ncodigo = c.nfornecedor" &
                " where f.cfantasia ilike @p0 or d.cnumero ilike @p0 or cast(d.ncodigo as text) = @p1 or cast(d.ncompra as text) = @p1" &
                " order by d.ddata desc, d.ncodigo desc", "%" & Trim(Text1.Text) & "%", Trim(Text1.Text)).ExecuteReader()
            While reader.Read
                ' Cells follow the grid's column order: code, date, purchase, supplier, note
                ' number, value.
                Grid1.Rows.Add(reader("ncodigo").ToString, formatarData(reader("ddata").ToString), reader("ncompra").ToString,
                               reader("cfantasia").ToString, reader("cnumero").ToString, FormatCurrency(reader("nvalor"), 2))
            End While
            reader.Close()

            criarLinhasBranco(Grid1, 15)
            selecionarLinhaGrid(Grid1, linha)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' The connection is closed in Finally, so it is released even when reading fails and
            ' the error goes to mostrarErro.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>Opens the chosen return's pieces in FrmDevolucaoCompra, then reloads the list.</summary>
    Private Sub selecionarGrid()
        ' A row with an empty code holds no return, so nothing is opened.
        If Grid1.CurrentRow Is Nothing OrElse Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        ' binclusao False with the return code set before ShowDialog makes FrmDevolucaoCompra open
        ' that return; the reload afterwards shows what was changed there.
        FrmDevolucaoCompra.binclusao = False
        FrmDevolucaoCompra.codigoDaDevolucao = Grid1.CurrentRow.Cells(0).Value.ToString
        FrmDevolucaoCompra.ShowDialog()
        ' Dispose drops the default instance, so the next call builds a new form instead of
        ' reusing the closed form's state.
        FrmDevolucaoCompra.Dispose()
        mostra_dados()
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        selecionarGrid()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        selecionarGrid()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Marking Enter handled keeps the grid from moving to the next row.
        If e.KeyCode = Keys.Enter Then
            ' Enter does nothing else here; opening the return is left to CmdOk and double-click.
            e.Handled = True
        End If
    End Sub

    Private Sub FrmLocalizaDevolucaoCompra_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaDevolucaoCompra_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        mostra_dados()
        ' The cursor starts in the search box, and each change to it reloads through
        ' Text1_TextChanged.
        Me.ActiveControl = Text1
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        mostra_dados()
    End Sub

End Class
