Imports System
Imports Npgsql
''' <summary>
''' Shows the header data and the pieces of the one product whose code is in ncodigoProduto, and
''' lets the user add, duplicate, edit or delete those pieces through FrmCadPeca, reloading the grid
''' after each dialog closes. ncodigoProduto must be set before the form loads, because both queries
''' concatenate it into their SQL. A grid row whose first cell is empty counts as filler: it
''' disables the row buttons and ends the insert loop. Confirming with button1 inserts every filled
''' row into item_da_compra for the purchase whose code is in FrmCompra.Text14. The trigger
''' item_compra_estoque_insert is disabled during those inserts and re-enabled afterwards, including
''' after a failure.
''' </summary>
Public Class FrmProdutosDaCompra

    '***********************************************
    'MODULO DE PRODUTOS DA COMPRA
    '***********************************************
    Public ncodigoProduto As String
    ''' <summary>
    ''' Passed to FrmCadPeca as margemLucro only when adding a new piece (Command4), not when
    ''' duplicating or editing.
    ''' </summary>
    Public nmargem_lucro As Double

    ''' <summary>
    ''' One SQL buffer shared by every handler; each method overwrites it just before executing it.
    ''' </summary>
    Private instrucaoSQL As String

    ''' <summary>
    ''' Shared by Load and dados_da_grid, so Load must close it before calling dados_da_grid, which
    ''' reassigns it.
    ''' </summary>
    Private readerPeca As Common.DbDataReader

    ''' <summary>
    ''' Centres and sizes columns 1 to 6; columns 0 and 7 keep their designer settings.
    ''' </summary>
    Private Sub formata_Grid()

        Grid1.Rows.Clear()

        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(1).Width = 73
        Grid1.Columns(2).Width = 100
        Grid1.Columns(3).Width = 87
        Grid1.Columns(4).Width = 126
        Grid1.Columns(5).Width = 127
        Grid1.Columns(6).Width = 127

        ' dados_da_grid clears all rows on every reload, so it repeats this call after refilling.
        criarLinhasBranco(Grid1, 17)

    End Sub

    ''' <summary>
    ''' Remembers the selected row, then clears the grid and refills it from peca ordered by size
    ''' and colour. The grid column order differs from the SELECT order: code, size, colour,
    ''' quantity, identification, sale price, consignment, cost.
    ''' </summary>
    Public Sub dados_da_grid()

        readerPeca = Nothing

        Dim numeroDaLinha As Integer
        numeroDaLinha = 0

        Try
            ' On the first load there is no current row, so the index stays 0.
            If Not (Grid1.CurrentRow Is Nothing) Then
                numeroDaLinha = Grid1.CurrentRow.Index
            End If

            Grid1.Rows.Clear()
            Dim totalDePecas As Double
            totalDePecas = 0

            instrucaoSQL = "select nconsignacao,peca.ncodigo,ctamanho,cidentificacao,peca.ccor,nqtde_atual,npreco_venda_vista,npreco_custo" & _
                           " from peca where peca.nproduto = " & ncodigoProduto &
                           " order by ctamanho,ccor"
            readerPeca = selecionarSQL(instrucaoSQL)
            While (readerPeca.Read())
                ' Indexes 0 to 7 are filled; index 8 stays Nothing.
                Dim itens As String() = New String(8) {}

                itens(0) = readerPeca("nCodigo").ToString
                itens(1) = readerPeca("ctamanho").ToString
                itens(2) = readerPeca("ccor").ToString
                itens(3) = readerPeca("nqtde_atual").ToString
                itens(4) = readerPeca("cidentificacao").ToString
                ' Prices are stored as currency strings, and the insert in CmdSair_Click later
                ' reads column 7 back with CDec and CvMoedaFB.
                itens(5) = FormatCurrency(readerPeca("npreco_venda_vista"))
                itens(6) = readerPeca("nconsignacao").ToString
                itens(7) = FormatCurrency(readerPeca("npreco_custo"))

                ' Quantities 2, 5 and 0 give a total of 7, shown in Text3.
                totalDePecas = totalDePecas + CDbl(readerPeca("nqtde_atual"))

                Grid1.Rows.Add(itens)

            End While
            readerPeca.Close()

            Text3.Text = totalDePecas

            criarLinhasBranco(Grid1, 17)

            ' Restoring the previous index keeps the cursor near the row that was just edited or
            ' deleted, and the button state is then recomputed for that row.
            selecionarLinhaGrid(Grid1, numeroDaLinha, 1)
            tratarSelecaoGrid()
        Catch ex As Exception
            mostrarErro(ex)
            ' Closing the reader on error lets the next query open a new one.
            If Not (readerPeca Is Nothing) Then
                readerPeca.Close()
            End If
        End Try

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles button1.Click
        Try
            ' Only the current row is checked here; the loop still inserts every filled row from
            ' the top.
            If Not CBool(Grid1.CurrentRow.Cells(0).Value.ToString = "") Then
                ' The trigger stays off for all the inserts below, and both the normal path and
                ' the Catch turn it back on.
                instrucaoSQL = "ALTER TABLE item_da_compra DISABLE TRIGGER item_compra_estoque_insert"
                executarSQL(instrucaoSQL)
                For ni = 0 To Grid1.Rows.Count - 1
                    ' The first empty code cell ends the loop, so filled rows after a blank one
                    ' are not inserted.
                    If Grid1.Rows(ni).Cells(0).Value.ToString = "" Then Exit For
                    ' Inserts a new id, the purchase code, the piece code, the quantity, the cost,
                    ' and quantity × cost; quantity 3 at cost 10.00 gives 30.00.
                    instrucaoSQL = "insert into item_da_compra values(" & nextId("item_da_compra") & "," & FrmCompra.Text14.Text & "," _
                                    & Grid1.Rows(ni).Cells(0).Value.ToString & "," & CvMoedaFB(Grid1.Rows(ni).Cells(3).Value.ToString) & "," & _
                                    CvMoedaFB(Grid1.Rows(ni).Cells(7).Value.ToString) & "," & _
                                    CvMoedaFB(CDec(Grid1.Rows(ni).Cells(3).Value) * CDec(Grid1.Rows(ni).Cells(7).Value)) & ")"
                    executarSQL(instrucaoSQL)
                Next
                instrucaoSQL = "ALTER TABLE item_da_compra ENABLE TRIGGER item_compra_estoque_insert"
                executarSQL(instrucaoSQL)
                ' FrmCompra is refreshed before this form closes, so it shows the newly inserted
                ' items.
                FrmCompra.mostra_dados()
                Me.Close()
            Else
                MsgBox("Cadastre as peças!", vbInformation + vbOKOnly, "Controle de lojas")
            End If
        Catch ex As Exception
            mostrarErro(ex)
            ' A nested Try reports a failure to re-enable the trigger separately, so the outer
            ' handler ends without throwing.
            Try
                instrucaoSQL = "ALTER TABLE item_da_compra ENABLE TRIGGER item_compra_estoque_insert"
                executarSQL(instrucaoSQL)
            Catch ex2 As Exception
                mostrarErro(ex2)
            End Try
        End Try
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Try
            If Not CBool(Grid1.CurrentRow.Cells(0).Value.ToString = "") Then
                ' The delete runs only when exclui returns True; the grid is then reloaded without
                ' the removed code.
                If exclui() Then
                    instrucaoSQL = "delete from peca where ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString
                    executarSQL(instrucaoSQL)
                    dados_da_grid()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        ' The default FrmCadPeca instance is disposed after each modal use, so the next opening
        ' starts with fresh state.
        FrmCadPeca.binclusao = True
        FrmCadPeca.margemLucro = nmargem_lucro
        FrmCadPeca.ShowDialog()
        FrmCadPeca.Dispose()
        dados_da_grid()
    End Sub

    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        chamarAlteracao()
    End Sub

    ''' <summary>
    ''' Shared by Command6 and the grid double-click; it opens FrmCadPeca in change mode only for a
    ''' filled row.
    ''' </summary>
    Private Sub chamarAlteracao()
        If Not CBool(Grid1.CurrentRow.Cells(0).Value.ToString = "") Then
            FrmCadPeca.binclusao = False
            FrmCadPeca.ShowDialog()
            FrmCadPeca.Dispose()
            dados_da_grid()
        End If
    End Sub

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        If Not CBool(Grid1.CurrentRow.Cells(0).Value.ToString = "") Then
            ' Duplication sets both flags and calls mostra_dados before showing the form; Text3 on
            ' that form is then overwritten with 0.
            FrmCadPeca.binclusao = True
            FrmCadPeca.duplicacao = True
            FrmCadPeca.mostra_dados()
            FrmCadPeca.Text3.Text = 0
            FrmCadPeca.ShowDialog()
            FrmCadPeca.Dispose()
            dados_da_grid()
        End If
    End Sub

    Private Sub FrmProdutosDaCompra_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        readerPeca = Nothing

        Try

            CentralizaForm(Me)
            formata_Grid()

            instrucaoSQL = "select cmodelo,g.cdescricao as grupo,sb.cdescricao as subgrupo,m.cnome as marca,c.cnome as colecao,creferencia" & _
                        " from grupo g,subgrupo sb,produto p,marca m,colecao c" & _
                        " where g.ncodigo = sb.ngrupo and sb.ncodigo = p.nsubgrupo and c.ncodigo = p.ncolecao and m.ncodigo = p.nmarca and p.ncodigo = " & ncodigoProduto

            readerPeca = selecionarSQL(instrucaoSQL)
            ' A single matching row is expected; when none matches, reading the fields raises an
            ' exception that the Catch below reports.
            readerPeca.Read()
            Text1.Text = readerPeca("cmodelo").ToString
            Text6.Text = readerPeca("grupo").ToString
            Text8.Text = readerPeca("subgrupo").ToString
            Text4.Text = readerPeca("marca").ToString
            Text2.Text = readerPeca("colecao").ToString
            Text9.Text = readerPeca("creferencia").ToString
            ' Closed here because dados_da_grid reuses readerPeca.
            readerPeca.Close()

            dados_da_grid()
        Catch ex As Exception
            mostrarErro(ex)
            If Not (readerPeca Is Nothing) Then
                readerPeca.Close()
            End If
        End Try

    End Sub

    Private Sub Grid1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.Click
        tratarSelecaoGrid()
    End Sub

    Private Sub tratarSelecaoGrid()
        ' Convert.ToString turns a Nothing cell value into an empty string, so a row without a
        ' value also disables the buttons.
        If Grid1.CurrentRow Is Nothing OrElse Convert.ToString(Grid1.CurrentRow.Cells(0).Value) = "" Then
            Command3.Enabled = False 'botao excluir desabilitado
            Command6.Enabled = False 'botao alterar desabilitado
            Command7.Enabled = False 'botao duplicar desabilitado
        Else
            Command3.Enabled = True 'botao excluir habilitado
            Command6.Enabled = True 'botao alterar habilitado
            Command7.Enabled = True 'botao duplicar habilitado
        End If
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarAlteracao()
    End Sub

    ''' <summary>
    ''' Also fires while dados_da_grid clears and adds rows, so the button state follows the grid
    ''' during reloads.
    ''' </summary>
    Private Sub Grid1SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.SelectionChanged
        tratarSelecaoGrid()
    End Sub

End Class
