Imports System.Data.Common

Public Class FrmComissaoRecebimentos
    ' Commission on what was actually received in the period: each receipt (baixa) of a sale's
    ' installment is shared among the sale's items in proportion to their commission base within
    ' the sale's billing (venda.nfaturamento), and each share earns the item's rate. Receipts paid
    ' with the customer's credit are left out, as the billing leaves them out, so a sale received
    ' in full earns exactly the commission worked out when it was closed. The grid is what
    ' relatorioComissaoRecebimento prints: cell 0 holds the receipt code and the first blank one
    ' ends the list.

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim conexao As DbConnection = Nothing
        Dim total As Double = 0
        Try
            Grid1.Rows.Clear()

            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select b.ncodigo, f.cnome, c.cfantasia, b.ddata_baixa," &
                " sum(b.nvalor_baixa * i.nbase_comissao / v.nfaturamento) as nbase," &
                " sum(b.nvalor_baixa * i.nbase_comissao / v.nfaturamento * i.ncomissao / 100) as ncomissao" &
                " from baixa_conta_receber b" &
                " join conta_receber cr on cr.ncodigo = b.nconta_receber" &
                " join venda v on v.ncodigo = cr.nvenda" &
                " join item_da_venda i on i.nvenda = v.ncodigo" &
                " join funcionario f on f.ncodigo = i.nfuncionario" &
                " join cliente c on c.ncodigo = cr.ncliente" &
                " left join forma_pagto fp on fp.ncodigo = b.nforma_pagto" &
                " where cast(b.ddata_baixa as date) between @p0 and @p1 and v.nfaturamento > 0" &
                " and coalesce(fp.cdescricao, '') <> @p2" &
                " group by b.ncodigo, f.cnome, c.cfantasia, b.ddata_baixa" &
                " order by f.cnome, b.ddata_baixa, b.ncodigo", DTPicker1.Value.Date, DTPicker2.Value.Date, config.formaDePagamentoCredito).ExecuteReader()
            While reader.Read
                Dim array(5) As String
                array(0) = reader("ncodigo").ToString
                array(1) = reader("cnome").ToString
                array(2) = reader("cfantasia").ToString
                array(3) = formatarData(reader("ddata_baixa").ToString)
                array(4) = FormatNumber(reader("nbase"), 2)
                array(5) = FormatNumber(reader("ncomissao"), 2)
                Grid1.Rows.Add(array)
                total += CDbl(reader("ncomissao"))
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

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Try
            relatorioComissaoRecebimento(Grid1, Text1.Text)
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Close()
    End Sub

    Private Sub FrmComissaoRecebimentos_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmComissaoRecebimentos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        DTPicker1.Value = Today()
        DTPicker2.Value = Today()
        criarLinhasBranco(Grid1, 15)
        Text1.Text = FormatCurrency(0, 2)
        Me.ActiveControl = DTPicker1
    End Sub

End Class
