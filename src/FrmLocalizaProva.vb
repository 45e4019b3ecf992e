Imports System.Data.Common
''' <summary>
''' Search form for conditional sales: each change of Text1 runs the query again, and choosing a row
''' with Ok or a double click opens that sale for editing and then lists again.
''' </summary>
Public Class FrmLocalizaProva


    ''' <summary>
    ''' Centres the code, date, due date, state and sale columns and right-aligns the value column;
    ''' the client column keeps the default alignment.
    ''' </summary>
    Private Sub formata_Grid()
        For Each i As Integer In New Integer() {0, 2, 4, 5, 6}
            Grid1.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The blank padding rows have an empty code cell, which is how selecionarGrid tells them
        ' apart from real rows.
        criarLinhasBranco(Grid1, 15)
    End Sub

    ''' <summary>
    ''' Lists, newest first, the conditional sales whose client contains the text typed in Text1, or whose
    ''' code is that number, keeping the selected position. A finished one (nfinalizada 1) shows
    ''' the sale made from it, if any.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            ' The row index is saved before the grid is cleared, so a new list (after typing or
            ' after an edit) returns to the same position; it is 0 when no row is current.
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            Dim numero As Integer
            ' Text that is not a number, such as "ana", becomes -1 so @p1 still gets an Integer.
            ' Text such as "12" matches code 12 and also any client whose name contains "12".
            If Not Integer.TryParse(Trim(Text1.Text), numero) Then numero = -1
            conexao = getConexao()
            ' ilike is a case-insensitive match. Empty text gives the pattern "%%", which lists
            ' every conditional sale.
            Dim reader As DbDataReader = criarComando(conexao, "select p.ncodigo, c.cfantasia, p.ddata, p.nvalor, p.dvencimento, p.nfinalizada, p.nvenda" &
                " from prova p join cliente c on c.ncodigo = p.ncliente" &
                " where c.cfantasia ilike @p0 or p.ncodigo = @p1" &
                " order by p.ddata desc, p.ncodigo desc", "%" & Trim(Text1.Text) & "%", numero).ExecuteReader()
            While reader.Read
                ' Any nfinalizada other than 0 shows as "Finalizada", and an nvenda of 0 leaves
                ' the sale column blank.
                Grid1.Rows.Add(reader("ncodigo").ToString, reader("cfantasia").ToString, formatarData(reader("ddata").ToString), FormatCurrency(reader("nvalor"), 2),
                               formatarData(reader("dvencimento").ToString), If(CInt(reader("nfinalizada")) = 0, "Aberta", "Finalizada"),
                               If(CInt(reader("nvenda")) = 0, "", reader("nvenda").ToString))
            End While
            reader.Close()

            ' The padding rows are added again after the data rows, then the saved row index is
            ' selected again.
            criarLinhasBranco(Grid1, 15)
            selecionarLinhaGrid(Grid1, linha)
        Catch ex As Exception
            ' The error is shown instead of raised, so the form keeps working while the user
            ' types.
            mostrarErro(ex)
        Finally
            ' The connection is closed here even when the query fails.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the chosen conditional sale as its menu opens a new one, through
    ''' FrmAberturaDeCondicional in edit mode, and refreshes the list afterwards.
    ''' </summary>
    Private Sub selecionarGrid()
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        ' With binclusao False, FrmAberturaDeCondicional edits an existing sale. Disposing it
        ' after the modal closes means the default instance is created new the next time it is
        ' used.
        FrmAberturaDeCondicional.binclusao = False
        FrmAberturaDeCondicional.codigoProva = Grid1.CurrentRow.Cells(0).Value.ToString
        FrmAberturaDeCondicional.ShowDialog()
        FrmAberturaDeCondicional.Dispose()
        ' Lists again so the changes made in the dialog appear, and the same row stays selected.
        mostra_dados()
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        selecionarGrid()
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        selecionarGrid()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmLocalizaProva_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaProva_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        ' Called directly because an empty Text1 raises no TextChanged on load; with no filter
        ' text, every conditional sale is listed.
        mostra_dados()
        Me.ActiveControl = Text1
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        ' The query runs on every keystroke.
        mostra_dados()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops Enter from moving to the next row. In this form, Enter does not open the sale.
            e.Handled = True
        End If
    End Sub

End Class
