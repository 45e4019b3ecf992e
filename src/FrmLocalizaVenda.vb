Imports System.Data.Common
Public Class FrmLocalizaVenda

    ''' <summary>
    ''' True when opened from the menu: Aceitar opens the sale found as the menu opens a new one,
    ''' through FrmAberturaVenda in edit mode, and Impressos opens it in FrmImpressosVenda. False
    ''' when a caller picks a sale (the sale return): Aceitar returns its code in nRetorno and its
    ''' client in cRetorno, and nRetorno stays 0 when nothing is chosen.
    ''' </summary>
    Public chamadaCadastro As Boolean


    Private Sub formata_Grid()
        For Each i As Integer In New Integer() {0, 2, 4, 5}
            Grid1.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 15)
    End Sub

    ''' <summary>
    ''' Lists, newest first, the sales whose client contains the text typed in Text1, or whose code or
    ''' document number is that text, keeping the selected position. Type 'V' is a finished sale,
    ''' 'P' one still pending.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            Dim numero As Integer
            If Not Integer.TryParse(Trim(Text1.Text), numero) Then numero = -1
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select v.ncodigo, c.cfantasia, v.ddata, v.nvalor, v.ctipo, v.cnumero" &
                " from venda v join cliente c on c.ncodigo = v.ncliente" &
                " where c.cfantasia ilike @p0 or v.ncodigo = @p1 or v.cnumero = @p2" &
                " order by v.ddata desc, v.ncodigo desc", "%" & Trim(Text1.Text) & "%", numero, Trim(Text1.Text)).ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(reader("ncodigo").ToString, reader("cfantasia").ToString, formatarData(reader("ddata").ToString), FormatCurrency(reader("nvalor"), 2),
                               If(reader("ctipo").ToString = "V", "Venda", "Pendente"), reader("cnumero").ToString)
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

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        selecionarGrid()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        chamarImpressos()
    End Sub

    Private Sub chamarImpressos()
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        FrmImpressosVenda.codigoDaVenda = Grid1.CurrentRow.Cells(0).Value.ToString
        FrmImpressosVenda.ShowDialog()
        FrmImpressosVenda.Dispose()
    End Sub

    Private Sub selecionarGrid()
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        If chamadaCadastro Then
            FrmAberturaVenda.binclusao = False
            FrmAberturaVenda.codigoVenda = Grid1.CurrentRow.Cells(0).Value.ToString
            FrmAberturaVenda.ShowDialog()
            FrmAberturaVenda.Dispose()
            mostra_dados()
            Exit Sub
        End If
        nRetorno = CInt(Grid1.CurrentRow.Cells(0).Value)
        cRetorno = Grid1.CurrentRow.Cells(1).Value.ToString
        Me.Close()
    End Sub

    Private Sub FrmLocalizaVenda_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaVenda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' Reset so the caller sees 0 when the form is closed without choosing a sale.
        nRetorno = 0
        Command4.Visible = chamadaCadastro
        formata_Grid()
        mostra_dados()
        Me.ActiveControl = Text1
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        mostra_dados()
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        selecionarGrid()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

End Class
