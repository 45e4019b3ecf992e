Imports System.Data.Common
Public Class FrmLocalizaCompra

    ''' <summary>
    ''' True when FrmAberturaDevolucaoCompra picks the purchase being returned: Abrir returns its
    ''' code in nRetorno and its supplier in cRetorno (nRetorno stays 0 when nothing is chosen).
    ''' False when opened from the menu: the purchase found is opened in FrmAberturaCompra.
    ''' </summary>
    Public chamadaDevolucao As Boolean


    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 15)
    End Sub

    ''' <summary>
    ''' Lists the purchases whose supplier name or note number contains the text typed in Text1,
    ''' or whose code is that text, newest first, keeping the selected position.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select c.ncodigo, c.ddata, f.cfantasia, c.cnumero, c.nvalor" &
                " from compra c join fornecedor f on f.ncodigo = c.nfornecedor" &
                " where f.cfantasia ilike @p0 or c.cnumero ilike @p0 or cast(c.ncodigo as text) = @p1" &
                " order by c.ddata desc, c.ncodigo desc", "%" & Trim(Text1.Text) & "%", Trim(Text1.Text)).ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(reader("ncodigo").ToString, formatarData(reader("ddata").ToString), reader("cfantasia").ToString,
                               reader("cnumero").ToString, FormatCurrency(reader("nvalor"), 2))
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

    Private Sub selecionarGrid()
        ' A row with an empty code holds no purchase, so nothing happens.
        If Grid1.CurrentRow Is Nothing OrElse Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        If chamadaDevolucao Then
            nRetorno = CInt(Grid1.CurrentRow.Cells(0).Value)
            cRetorno = Grid1.CurrentRow.Cells(2).Value.ToString
            Me.Close()
        Else
            FrmAberturaCompra.binclusao = False
            FrmAberturaCompra.codigoCompra = Grid1.CurrentRow.Cells(0).Value.ToString
            FrmAberturaCompra.ShowDialog()
            FrmAberturaCompra.Dispose()
            mostra_dados()
        End If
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

    Private Sub FrmLocalizaCompra_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaCompra_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' Reset so the caller sees 0 when the form is closed without choosing a purchase.
        nRetorno = 0
        If chamadaDevolucao Then CmdOk.Text = "&Aceitar"
        formata_Grid()
        mostra_dados()
        Me.ActiveControl = Text1
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        mostra_dados()
    End Sub

End Class
