Imports System.Data.Common
Public Class FrmPecasDoProduto

    '***********************************************
    'MODULO DE PEÇAS DO PRODUTO
    '***********************************************

    ''' <summary>
    ''' The product whose pieces are listed; set before ShowDialog. FrmCadPeca reads it to insert
    ''' the new pieces, and reads the piece code in column 0 of Grid1's current row to edit or
    ''' duplicate one.
    ''' </summary>
    Public ncodigoProduto As String


    Private Sub formata_Grid()

        Grid1.Rows.Clear()

        For ni As Integer = 1 To 6
            Grid1.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid1.Columns(ni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        Grid1.Columns(1).Width = 73
        Grid1.Columns(2).Width = 100
        Grid1.Columns(3).Width = 87
        Grid1.Columns(4).Width = 126
        Grid1.Columns(5).Width = 127
        Grid1.Columns(6).Width = 127

        criarLinhasBranco(Grid1, 17)

    End Sub

    ''' <summary>
    ''' Lists the pieces of the product, keeping the selected line, and totals their quantity.
    ''' </summary>
    Private Sub dados_da_grid()

        Dim numeroDaLinha As Integer = 0
        Dim conexao As DbConnection = Nothing

        Try
            If Not (Grid1.CurrentRow Is Nothing) Then
                numeroDaLinha = Grid1.CurrentRow.Index
            End If

            Grid1.Rows.Clear()
            Dim totalDePecas As Double = 0

            conexao = getConexao()
            Dim readerPeca As DbDataReader = criarComando(conexao, "select ncodigo,ctamanho,ccor,nqtde_atual,cidentificacao,npreco_venda_vista,nconsignacao" &
                                                          " from peca where nproduto = @p0 order by ctamanho,ccor", CInt(ncodigoProduto)).ExecuteReader()
            While readerPeca.Read()
                Grid1.Rows.Add(readerPeca("ncodigo").ToString, readerPeca("ctamanho").ToString, readerPeca("ccor").ToString, readerPeca("nqtde_atual").ToString,
                               readerPeca("cidentificacao").ToString, FormatCurrency(readerPeca("npreco_venda_vista")), readerPeca("nconsignacao").ToString)
                totalDePecas = totalDePecas + CDbl(readerPeca("nqtde_atual"))
            End While
            readerPeca.Close()

            Text3.Text = totalDePecas

            criarLinhasBranco(Grid1, 17)

            selecionarLinhaGrid(Grid1, numeroDaLinha, 1)
            tratarSelecaoGrid()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Dim conexao As DbConnection = Nothing
        Try
            If pecaSelecionada() Then
                If exclui() Then
                    conexao = getConexao()
                    criarComando(conexao, "delete from peca where ncodigo = @p0", CInt(Grid1.CurrentRow.Cells(0).Value)).ExecuteNonQuery()
                    dados_da_grid()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        ' FrmCadPeca starts its margin from margemLucro, so a new piece gets the default margin.
        FrmCadPeca.binclusao = True
        FrmCadPeca.margemLucro = config.nmargem_lucro
        FrmCadPeca.ShowDialog()
        FrmCadPeca.Dispose()
        dados_da_grid()
    End Sub

    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        chamarAlteracao()
    End Sub

    Private Sub chamarAlteracao()
        If pecaSelecionada() Then
            FrmCadPeca.binclusao = False
            FrmCadPeca.ShowDialog()
            FrmCadPeca.Dispose()
            dados_da_grid()
        End If
    End Sub

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        ' FrmCadPeca copies the selected piece under a new code with zero quantity and
        ' consignment; its barcode follows config rows 70 and 58 (incrementarCodigoBarraQuandoDuplicarPeca).
        If pecaSelecionada() Then
            FrmCadPeca.binclusao = True
            FrmCadPeca.duplicacao = True
            FrmCadPeca.ShowDialog()
            FrmCadPeca.Dispose()
            dados_da_grid()
        End If
    End Sub

    Private Sub FrmPecasDoProduto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim conexao As DbConnection = Nothing

        Try

            CentralizaForm(Me)
            formata_Grid()

            conexao = getConexao()
            Dim readerProduto As DbDataReader = criarComando(conexao, "select cmodelo,g.cdescricao as grupo,sb.cdescricao as subgrupo,m.cnome as marca,c.cnome as colecao,creferencia" &
                        " from grupo g,subgrupo sb,produto p,marca m,colecao c" &
                        " where g.ncodigo = sb.ngrupo and sb.ncodigo = p.nsubgrupo and c.ncodigo = p.ncolecao and m.ncodigo = p.nmarca and p.ncodigo = @p0", CInt(ncodigoProduto)).ExecuteReader()
            readerProduto.Read()
            Text1.Text = readerProduto("cmodelo").ToString
            Text6.Text = readerProduto("grupo").ToString
            Text8.Text = readerProduto("subgrupo").ToString
            Text4.Text = readerProduto("marca").ToString
            Text2.Text = readerProduto("colecao").ToString
            Text9.Text = readerProduto("creferencia").ToString
            readerProduto.Close()

            dados_da_grid()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try

    End Sub

    ''' <summary>
    ''' True when the current line holds a piece, not a blank filler one. Under Mono a line added to
    ''' the grid becomes current before its values are set, so a Nothing value counts as blank.
    ''' </summary>
    Private Function pecaSelecionada() As Boolean
        Return Grid1.CurrentRow IsNot Nothing AndAlso CStr(Grid1.CurrentRow.Cells(0).Value) <> ""
    End Function

    Private Sub tratarSelecaoGrid()
        Command3.Enabled = pecaSelecionada() 'botao excluir
        Command6.Enabled = pecaSelecionada() 'botao alterar
        Command7.Enabled = pecaSelecionada() 'botao duplicar
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarAlteracao()
    End Sub

    Private Sub Grid1SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.SelectionChanged
        tratarSelecaoGrid()
    End Sub

End Class
