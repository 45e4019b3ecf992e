' The list is rebuilt from the database each time the period or the search text changes, and again
' after the editor closes. Each rebuild fills seven columns per adjustment, pads the grid with
' blank rows and puts the cursor back on the row it held before.
Imports System.Data.Common
Public Class FrmConsultaAjusteEstoque

    ' Lists the stock adjustments of the period whose piece model, identification or reason
    ' contains the text typed, and opens the one chosen in FrmAjusteEstoque for viewing or
    ' changing its date and reason.

    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        criarLinhasBranco(Grid1, 13)
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            ' The position is taken before the rows are cleared so the same row can be selected
            ' after the refresh. With no current row it falls back to the first row.
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            conexao = getConexao()
            ' The trimmed text is wrapped in % so that an empty search matches every adjustment in
            ' the period. ilike ignores case, so "blu" matches a model "Blusa" or a reason "BLUSA
            ' trocada". The coalesce makes a null reason compare as empty text.
            Dim reader As DbDataReader = criarComando(conexao, "select ae.ncodigo, ae.ddata, pc.cidentificacao, p.cmodelo, pc.ctamanho, pc.ccor, ae.ntipo, ae.nqtde, ae.cmotivo" &
                " from ajuste_estoque ae join peca pc on pc.ncodigo = ae.npeca join produto p on p.ncodigo = pc.nproduto" &
                " where ae.ddata between @p0 and @p1" &
                " and (p.cmodelo ilike @p2 or pc.cidentificacao ilike @p2 or coalesce(ae.cmotivo, '') ilike @p2)" &
                " order by ae.ddata, ae.ncodigo", DTPicker1.Value.Date, DTPicker2.Value.Date, "%" & Trim(Text1.Text) & "%").ExecuteReader()
            While reader.Read
                ' s(6) has seven elements, indices 0 to 6, one for each grid column.
                Dim s(6) As String
                s(0) = reader("ncodigo").ToString
                s(1) = formatarData(reader("ddata").ToString)
                s(2) = reader("cidentificacao").ToString
                s(3) = reader("cmodelo").ToString & " \ " & reader("ctamanho").ToString & " \ " & reader("ccor").ToString
                ' ntipo is the index of FrmAjusteEstoque's Combo1: 0 = Saida, 1 = Entrada.
                s(4) = If(reader("ntipo").ToString = "0", "Saida", "Entrada")
                s(5) = reader("nqtde").ToString
                s(6) = reader("cmotivo").ToString
                Grid1.Rows.Add(s)
            End While
            reader.Close()

            criarLinhasBranco(Grid1, 13)
            selecionarLinhaGrid(Grid1, linha)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub chamarAlteracao()
        ' Blank padding rows have an empty code, so double-clicking one opens nothing.
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        ' FrmAjusteEstoque checks the "Alterar ajuste de estoque" permission itself when saving.
        FrmAjusteEstoque.inclusao = False
        FrmAjusteEstoque.codigoAjuste = Grid1.CurrentRow.Cells(0).Value.ToString
        FrmAjusteEstoque.ShowDialog()
        FrmAjusteEstoque.Dispose()
        ' The list is read again after the editor closes so that a changed date or reason shows. A
        ' date moved outside the period drops the row from the list.
        mostra_dados()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        chamarAlteracao()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmConsultaAjusteEstoque_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmConsultaAjusteEstoque_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        ' The period starts on the first day of the current month; the pickers reload the list.
        DTPicker1.Value = Today.AddDays(1 - Today.Day)
        DTPicker2.Value = Today
        mostra_dados()
        Me.ActiveControl = Text1
    End Sub

    Private Sub Periodo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPicker1.ValueChanged, DTPicker2.ValueChanged
        mostra_dados()
    End Sub

    ''' <summary>
    ''' Every keystroke runs the query again on a new connection.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        mostra_dados()
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarAlteracao()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Enter is swallowed so the grid does not move its selection down a row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

End Class
