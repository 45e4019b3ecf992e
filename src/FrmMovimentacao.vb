Imports System.Data.Common
''' <summary>
''' Statement of one account: the cleared entries of movimento_de_conta (cash and bank entries,
''' receipts and payments) by clearing date in the period, with the balance before the period, the
''' running balance and the balance at the end. Imprimir hands the same account, period and
''' balances to relatorioExtratoMovimentacao, which lists the same entries.
''' </summary>
Public Class FrmMovimentacao

    ''' <summary>
    ''' Sets widths for the seven columns: date, clearing date, description, document, credit, debit
    ''' and balance. All headers are centred; the description is left-aligned, the three money
    ''' columns are right-aligned, and the rest are centred.
    ''' </summary>
    Private Sub formata_Grid()
        Dim larguras() As Integer = {80, 88, 292, 90, 90, 90, 95}
        For ni As Integer = 0 To larguras.Length - 1
            Grid1.Columns(ni).Width = larguras(ni)
            Grid1.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid1.Columns(ni).DefaultCellStyle.Alignment = If(ni = 2, DataGridViewContentAlignment.MiddleLeft, If(ni > 3, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter))
        Next
        criarLinhasBranco(Grid1, 15)
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            Grid1.Rows.Clear()
            conexao = getConexao()
            ' The account code comes from the combo's ValueMember, ncodigo.
            Dim codigoConta As Integer = CInt(Combo1.SelectedValue)
            ' The opening balance is credits minus debits of the cleared entries
            ' (situacao_lancamento 1) dated before the first day. coalesce makes it 0 when there
            ' are none. For example, 500 in and 200 out give 300.
            Dim saldo As Decimal = CDec(criarComando(conexao, "select coalesce(sum(case when natureza_lancamento = 'C' then valor_lancamento else -valor_lancamento end), 0) " & _
                                   "from movimento_de_conta where conta_do_lancamento = @p0 and situacao_lancamento = 1 and cast(data_de_compensacao as date) < @p1", _
                                   codigoConta, DTPicker1.Value.Date).ExecuteScalar())
            Dim creditos As Decimal = 0
            Dim debitos As Decimal = 0
            Text1.Text = FormatCurrency(saldo, 2)

            ' The cast to date ignores the time, so the entries of both end days are included.
            ' Entries are ordered by clearing date.
            Dim reader As DbDataReader = criarComando(conexao, "select * from movimento_de_conta where conta_do_lancamento = @p0 and situacao_lancamento = 1 " & _
                                                      "and cast(data_de_compensacao as date) between @p1 and @p2 order by data_de_compensacao", _
                                                      codigoConta, DTPicker1.Value.Date, DTPicker2.Value.Date).ExecuteReader()
            While reader.Read
                Dim valor As Decimal = CDec(reader("valor_lancamento"))
                Dim credito As String = ""
                Dim debito As String = ""
                ' "C" adds to the balance and any other nature subtracts. From an opening of 300,
                ' a credit of 100 gives 400 and a debit of 50 gives 350, so the totals are 100 and
                ' 50 and the final balance is 350.
                If reader("natureza_lancamento").ToString = "C" Then
                    saldo += valor
                    creditos += valor
                    credito = FormatCurrency(valor, 2)
                Else
                    saldo -= valor
                    debitos += valor
                    debito = FormatCurrency(valor, 2)
                End If
                ' Only one of the credit and debit cells is filled on each row; the other stays
                ' blank.
                Grid1.Rows.Add(formatarData(reader("data_do_lancamento").ToString), formatarData(reader("data_de_compensacao").ToString), reader("descricao_lancamento").ToString, _
                               reader("numero_documento").ToString, credito, debito, FormatCurrency(saldo, 2))
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 15)
            Text2.Text = FormatCurrency(creditos, 2)
            Text3.Text = FormatCurrency(debitos, 2)
            ' Printing checks for a non-empty Text4 to know that a list is on screen.
            Text4.Text = FormatCurrency(saldo, 2)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Emptying Text4 is what blocks printing until Mostrar runs again.
    ''' </summary>
    Private Sub limparCamposTela()
        Grid1.Rows.Clear()
        criarLinhasBranco(Grid1, 15)
        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text4.Text = ""
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        mostra_dados()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' The balances are those of the list on screen, so it must have been shown first.
        If Text4.Text = "" Then
            MsgBox("Mostre a movimentação antes de imprimir!", MsgBoxStyle.Information, "Controle de lojas")
            Exit Sub
        End If
        ' The account code, account name, opening and closing balances and both dates all go to
        ' the report as text.
        relatorioExtratoMovimentacao(CStr(Combo1.SelectedValue), Combo1.Text, Text1.Text, Text4.Text, DTPicker1.Value.ToString, DTPicker2.Value.ToString)
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    ' A changed account or period clears the list, so the balances never belong to older criteria.
    Private Sub Filtro_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged, DTPicker1.ValueChanged, DTPicker2.ValueChanged
        ' This also fires while Load fills the combo and sets the dates.
        limparCamposTela()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops Enter from moving to the next row.
            e.Handled = True
        End If
    End Sub

    Private Sub FrmMovimentacao_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmMovimentacao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            Dim tabela As New DataTable
            ' Account 1 is labelled "Caixa"; the others show the bank name and account number. The
            ' inner join with banco means an account appears only when its bank row exists.
            tabela.Load(criarComando(conexao, "select cb.ncodigo, case when cb.ncodigo = 1 then 'Caixa' else b.cnome || ' - conta ' || cb.cnumero_conta end as cnome " & _
                                     "from conta_bancaria cb, banco b where cb.nbanco = b.ncodigo order by cb.ncodigo").ExecuteReader())
            Combo1.DisplayMember = "cnome"
            Combo1.ValueMember = "ncodigo"
            ' DisplayMember and ValueMember are set before DataSource, so the first selection
            ' already has ncodigo as its value.
            Combo1.DataSource = tabela
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        ' The default period runs from the first day of the current month to today.
        DTPicker1.Value = New Date(Today.Year, Today.Month, 1)
        DTPicker2.Value = Today
        ' Clears whatever the change events left, so the screen stays empty until Mostrar is
        ' pressed.
        limparCamposTela()
        Me.ActiveControl = Combo1
    End Sub

End Class
