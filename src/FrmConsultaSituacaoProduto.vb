Imports System.Data.Common
Public Class FrmConsultaSituacaoProduto


    ''' <summary>
    ''' Shows the piece whose code is given: its product's classification, its price and where its
    ''' quantity is (in stock, out on conditional sales), with the last purchase and sale dates.
    ''' </summary>
    Private Sub mostra_dados(ByVal codigoPeca As String)
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select pc.ncodigo, pc.cidentificacao, g.cdescricao as grupo, s.cdescricao as subgrupo, m.cnome as marca," &
                " c.cnome as colecao, p.creferencia, p.cmodelo, pc.ccor, pc.ctamanho, pc.npreco_venda_vista, pc.nqtde_atual, pc.nconsignacao, pc.ddata_ultima_compra," &
                " (select max(v.ddata) from venda v join item_da_venda iv on iv.nvenda = v.ncodigo where iv.npeca = pc.ncodigo) as ddata_ultima_venda" &
                " from peca pc join produto p on p.ncodigo = pc.nproduto join subgrupo s on s.ncodigo = p.nsubgrupo join grupo g on g.ncodigo = s.ngrupo" &
                " join marca m on m.ncodigo = p.nmarca left join colecao c on c.ncodigo = p.ncolecao where pc.ncodigo = @p0", CInt(codigoPeca)).ExecuteReader()
            reader.Read()
            Text1.Text = reader("ncodigo").ToString
            Text2.Text = reader("cidentificacao").ToString
            Text3.Text = reader("grupo").ToString
            Text4.Text = reader("subgrupo").ToString
            Text5.Text = reader("marca").ToString
            Text6.Text = reader("colecao").ToString
            Text7.Text = reader("creferencia").ToString
            Text8.Text = reader("cmodelo").ToString
            Text9.Text = reader("ccor").ToString
            Text10.Text = reader("ctamanho").ToString
            Text11.Text = FormatCurrency(reader("npreco_venda_vista"), 2)
            Text12.Text = reader("nqtde_atual").ToString
            Text14.Text = reader("nconsignacao").ToString
            Text15.Text = formatarData(reader("ddata_ultima_compra").ToString)
            Text16.Text = formatarData(reader("ddata_ultima_venda").ToString)
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub FrmConsultaSituacaoProduto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' The last purchase date follows the same setting as the piece list of FrmLocalizaPeca.
        Label15.Visible = config.mostrarDataUltimaCompraPeca
        Text15.Visible = config.mostrarDataUltimaCompraPeca
        Me.ActiveControl = Text13
    End Sub

    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Select Case Asc(eventArgs.KeyChar)
            Case 13
                eventArgs.Handled = True
                If Text13.Text = "" Then Exit Sub
                ' "" is a code with no piece and "cancelada" a closed choice list, which keeps what
                ' is shown.
                cRetorno = localizarPecaGeral(Text13.Text)
                If cRetorno <> "" And cRetorno <> operacaoCancelada Then
                    Limpa_Text(Frame2)
                    mostra_dados(cRetorno)
                    Text13.SelectAll()
                ElseIf cRetorno = "" Then
                    Limpa_Text(Frame2)
                    msgReg(Text13)
                End If
            Case 39
                ' The apostrophe is kept out of the typed code.
                eventArgs.Handled = True
        End Select
    End Sub

End Class
