Imports System.Data.Common
''' <summary>
''' Lists the cash and bank entries (movimento_conta) of a period whose entry type, document or
''' remarks contain the text typed; Alterar opens the entry in FrmLanctoCaixa to change or delete
''' it, and the list is read again.
''' </summary>
Public Class FrmLocalizaLanctoCaixa


    Private Sub formata_Grid()
        ' There are eight widths, one per column in order. The loop also centres every header,
        ' while the cells are aligned one by one below: code, date and type centred, value
        ' right-aligned.
        Dim larguras() As Integer = {55, 80, 150, 150, 40, 85, 80, 99}
        For ni As Integer = 0 To larguras.Length - 1
            Grid1.Columns(ni).Width = larguras(ni)
            Grid1.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 15)
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            ' The index is taken before Rows.Clear removes the current row, so selecionarLinhaGrid
            ' can restore the position after the list is rebuilt.
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()
            conexao = getConexao()
            ' conta shows Caixa for account 1 and otherwise the bank name, a dash and the account
            ' number. The date is cast to date so an entry with a time on the last day still falls
            ' in the period. coalesce turns a missing document or remark into an empty string,
            ' which the %% pattern of an empty box matches.
            Dim reader As DbDataReader = criarComando(conexao, "select m.ncodigo, m.ddata, case when m.nconta = 1 then 'Caixa' else b.cnome || ' - ' || cb.cnumero_conta end as conta, " & _
                "t.cdescricao, t.ctipo, m.nvalor, m.cnumero_docto, m.cobs from movimento_conta m, tipo_lancamento t, conta_bancaria cb, banco b " & _
                "where m.ntipo_lancamento = t.ncodigo and m.nconta = cb.ncodigo and cb.nbanco = b.ncodigo and cast(m.ddata as date) between @p0 and @p1 " & _
                "and (t.cdescricao ilike @p2 or coalesce(m.cnumero_docto, '') ilike @p2 or coalesce(m.cobs, '') ilike @p2) order by m.ddata, m.ncodigo", _
                DTPicker1.Value.Date, DTPicker2.Value.Date, "%" & Trim(Text1.Text) & "%").ExecuteReader()
            While reader.Read
                ' FormatNumber gives the value two decimals without a currency symbol.
                Grid1.Rows.Add(reader("ncodigo").ToString, formatarData(reader("ddata").ToString), reader("conta").ToString, reader("cdescricao").ToString, _
                               reader("ctipo").ToString, FormatNumber(reader("nvalor"), 2), reader("cnumero_docto").ToString, reader("cobs").ToString)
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

    ''' <summary>
    ''' Neither the pickers nor the search box reload by themselves; this button applies a new
    ''' period or search text.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        mostra_dados()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        chamarAlteracao()
    End Sub

    Private Sub Grid1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarAlteracao()
    End Sub

    Private Sub chamarAlteracao()
        ' A row with an empty code holds no entry, so nothing is opened.
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        ' The flag and the code are set before ShowDialog so FrmLanctoCaixa opens this entry.
        ' Dispose makes the next call build a fresh default instance, and the reload drops a
        ' deleted entry or shows a changed one.
        FrmLanctoCaixa.binclusao = False
        FrmLanctoCaixa.codigo = Grid1.CurrentRow.Cells(0).Value.ToString
        FrmLanctoCaixa.ShowDialog()
        FrmLanctoCaixa.Dispose()
        mostra_dados()
    End Sub

    Private Sub FrmLocalizaLanctoCaixa_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaLanctoCaixa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' The period runs from the first of the current month to today; the pickers have no
        ' handler, so only mostra_dados below loads the list.
        DTPicker1.Value = New Date(Today.Year, Today.Month, 1)
        DTPicker2.Value = Today
        formata_Grid()
        mostra_dados()
        Me.ActiveControl = Text1
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter opens the selected entry, after the key is marked handled so the grid does not
            ' move to the next row first.
            e.Handled = True
            chamarAlteracao()
        End If
    End Sub

End Class
