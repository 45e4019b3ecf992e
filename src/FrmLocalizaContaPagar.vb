Imports System.Data.Common
Public Class FrmLocalizaContaPagar


    Private Sub formata_Grid()
        ' Columns 0 and 1 (code and date) are centred, and column 5, the value, is right-aligned;
        ' the rest keep the default.
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 15)
    End Sub

    ''' <summary>
    ''' Lists the payable entries (entradacp, the bills not tied to a purchase) whose supplier
    ''' name, history or document number contains the text typed in Text1, or whose code is that
    ''' text, newest first, keeping the selected position.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            ' The row index is taken before Rows.Clear removes the current row, so
            ' selecionarLinhaGrid can restore the same position once the list is rebuilt.
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            conexao = getConexao()
            ' The query uses @p0 for the trimmed text wrapped in % for a case-insensitive ilike
            ' search, and @p1 for the bare text for an exact code match. Example: typing 12 lists
            ' entry 12, plus any entry whose supplier, history or document number contains 12,
            ' such as document 0120. An empty box gives %%, which matches every non-null supplier
            ' name.
            Dim reader As DbDataReader = criarComando(conexao, "select e.ncodigo, e.ddata_entrada, f.cfantasia, e.cnumero_documento, e.chistorico, e.nvalor" &
                " from entradacp e join fornecedor f on f.ncodigo = e.nfornecedor" &
                " where f.cfantasia ilike @p0 or e.chistorico ilike @p0 or e.cnumero_documento ilike @p0 or cast(e.ncodigo as text) = @p1" &
                " order by e.ddata_entrada desc, e.ncodigo desc", "%" & Trim(Text1.Text) & "%", Trim(Text1.Text)).ExecuteReader()
            While reader.Read
                ' FormatCurrency shows the value with two decimals and the current culture's
                ' currency symbol.
                Grid1.Rows.Add(reader("ncodigo").ToString, formatarData(reader("ddata_entrada").ToString), reader("cfantasia").ToString,
                               reader("cnumero_documento").ToString, reader("chistorico").ToString, FormatCurrency(reader("nvalor"), 2))
            End While
            reader.Close()

            criarLinhasBranco(Grid1, 15)
            selecionarLinhaGrid(Grid1, linha)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' Closing in Finally frees the connection even when the query or a row conversion
            ' fails and mostrarErro has shown the error.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>Opens the chosen entry in FrmLancamentoContasPagar, then reloads the list.</summary>
    Private Sub selecionarGrid()
        ' A row with an empty code holds no entry, so nothing is opened.
        If Grid1.CurrentRow Is Nothing OrElse Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        ' The flag and the code are set before ShowDialog so the form loads the existing entry
        ' instead of a new one. Dispose makes the next use start from a fresh default instance,
        ' and the reload shows any change or deletion made there.
        FrmLancamentoContasPagar.binclusao = False
        FrmLancamentoContasPagar.nCodigoConta = Grid1.CurrentRow.Cells(0).Value.ToString
        FrmLancamentoContasPagar.ShowDialog()
        FrmLancamentoContasPagar.Dispose()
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
            e.Handled = True
        End If
    End Sub

    Private Sub FrmLocalizaContaPagar_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaContaPagar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        mostra_dados()
        ' Focus goes to the search box, and every change to it reloads the list.
        Me.ActiveControl = Text1
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        mostra_dados()
    End Sub

End Class
