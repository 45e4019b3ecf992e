Imports System.Data.Common
''' <summary>
''' Balance of every active account on a date, from movimento_de_conta (cash and bank entries,
''' receipts and payments): what has cleared up to that day, what was entered up to that day but
''' is still to clear, and the sum of both.
''' </summary>
Public Class FrmResumoDeSaldo

    ''' <summary>
    ''' Sets the widths of four columns and right-aligns the three money columns. The grid needs at
    ''' least as many columns as larguras has entries, or Columns(ni) throws.
    ''' </summary>
    Private Sub formata_Grid()
        Dim larguras() As Integer = {330, 120, 120, 120}
        For ni As Integer = 0 To larguras.Length - 1
            Grid1.Columns(ni).Width = larguras(ni)
            Grid1.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            If ni > 0 Then Grid1.Columns(ni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        criarLinhasBranco(Grid1, 12)
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            Grid1.Rows.Clear()
            ' The totals are summed from the same Decimal values shown in each row, so they always
            ' equal the sum of the listed rows.
            Dim totalSaldo As Decimal = 0
            Dim totalPendente As Decimal = 0
            conexao = getConexao()
            ' Cleared entries count by their clearing date, pending ones by their entry date.
            Dim reader As DbDataReader = criarComando(conexao, "select case when cb.ncodigo = 1 then 'Caixa' else b.cnome || ' - conta ' || cb.cnumero_conta end as cnome, " & _
                "coalesce(sum(case when m.situacao_lancamento = 1 and cast(m.data_de_compensacao as date) <= @p0 then case when m.natureza_lancamento = 'C' then m.valor_lancamento else -m.valor_lancamento end end), 0) as saldo, " & _
                "coalesce(sum(case when m.situacao_lancamento = 0 and cast(m.data_do_lancamento as date) <= @p0 then case when m.natureza_lancamento = 'C' then m.valor_lancamento else -m.valor_lancamento end end), 0) as pendente " & _
                "from conta_bancaria cb join banco b on b.ncodigo = cb.nbanco left join movimento_de_conta m on m.conta_do_lancamento = cb.ncodigo " & _
                "where cb.nativo = 1 group by cb.ncodigo, b.cnome, cb.cnumero_conta order by cb.ncodigo", DTPicker1.Value.Date).ExecuteReader()
            ' The left join and coalesce give each active account a row even without movements,
            ' showing 0 and 0. Credits ('C') add and any other nature subtracts. Example: a
            ' cleared credit of 100 and a pending debit of 30 up to the date give saldo 100,
            ' pendente -30 and total 70.
            While reader.Read
                Dim saldo As Decimal = CDec(reader("saldo"))
                Dim pendente As Decimal = CDec(reader("pendente"))
                ' The cells get formatted text, while the totals below come from the Decimal
                ' values rather than from parsing the cells back.
                Grid1.Rows.Add(reader("cnome").ToString, FormatCurrency(saldo, 2), FormatCurrency(pendente, 2), FormatCurrency(saldo + pendente, 2))
                totalSaldo += saldo
                totalPendente += pendente
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 12)
            Text1.Text = FormatCurrency(totalSaldo, 2)
            Text2.Text = FormatCurrency(totalPendente, 2)
            Text3.Text = FormatCurrency(totalSaldo + totalPendente, 2)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' This runs on success and on error, so each refresh releases the connection it
            ' opened.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Recomputes every balance and total as of the date now in DTPicker1.
        mostra_dados()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Swallows Enter, which a DataGridView would otherwise use to move the current cell down
        ' one row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmResumoDeSaldo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmResumoDeSaldo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        ' The date is set before the first mostra_dados, which reads DTPicker1.Value, so the form
        ' opens with today's balances.
        DTPicker1.Value = Today
        mostra_dados()
        Me.ActiveControl = DTPicker1
    End Sub

End Class
