Imports System.Data.Common

Public Class FrmMercadoriaComDefeito

    ' Defective goods: the pieces customers returned with a reason (peca_devolucao_venda.cmotivo)
    ' in the period, with the client of the sale, the return date and the reason given. Situação
    ' tells whether the piece was since sent back to a supplier (a purchase return of the same
    ' piece dated on or after the customer's return) or is still in the store.
    ' relatorioMercadoriasComDefeito prints Grid1: cell 0 holds the code and the first blank one
    ' ends the list; cells 1 to 5 are printed.

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim conexao As DbConnection = Nothing
        Try
            Grid1.Rows.Clear()

            conexao = getConexao()
            Dim comando As DbCommand = criarComando(conexao,
                "select pdv.ncodigo, p.cmodelo, pc.ctamanho, pc.ccor, c.cfantasia, dv.ddata, pdv.cmotivo," &
                " exists (select 1 from peca_devolucao_compra pdc" &
                " join item_da_compra ic on ic.ncodigo = pdc.nitem_da_compra" &
                " join devolucao_compra dc on dc.ncodigo = pdc.ndevolucao_compra" &
                " where ic.npeca = iv.npeca and dc.ddata >= dv.ddata) as fornecedor" &
                " from peca_devolucao_venda pdv" &
                " join devolucao_venda dv on dv.ncodigo = pdv.ndevolucao_venda" &
                " join venda v on v.ncodigo = dv.nvenda" &
                " join cliente c on c.ncodigo = v.ncliente" &
                " join item_da_venda iv on iv.ncodigo = pdv.nitem_da_venda" &
                " join peca pc on pc.ncodigo = iv.npeca" &
                " join produto p on p.ncodigo = pc.nproduto" &
                " where dv.ddata between @p0 and @p1 and trim(coalesce(pdv.cmotivo, '')) <> ''" &
                " order by dv.ddata, pdv.ncodigo", DTPicker1.Value.Date, DTPicker2.Value.Date)

            Dim reader As DbDataReader = comando.ExecuteReader()
            While reader.Read
                Dim linha(5) As String
                linha(0) = reader("ncodigo").ToString
                linha(1) = reader("cmodelo").ToString & " \ " & reader("ctamanho").ToString & " \ " & reader("ccor").ToString
                linha(2) = reader("cfantasia").ToString
                linha(3) = formatarData(reader("ddata").ToString)
                linha(4) = reader("cmotivo").ToString
                linha(5) = IIf(CBool(reader("fornecedor")), "Devolvida ao fornecedor", "Na loja").ToString
                Grid1.Rows.Add(linha)
            End While
            reader.Close()

            criarLinhasBranco(Grid1, 15)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Try
            relatorioMercadoriasComDefeito(Me)
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Close()
    End Sub

    Private Sub FrmMercadoriaComDefeito_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmMercadoriaComDefeito_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        DTPicker1.Value = DateSerial(Today.Year, Today.Month, 1)
        DTPicker2.Value = Today()
        criarLinhasBranco(Grid1, 15)
        Me.ActiveControl = DTPicker1
    End Sub

End Class
