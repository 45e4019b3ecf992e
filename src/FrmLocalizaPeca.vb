' Shows the rows of a caller-supplied SQL query in a grid so the user can pick a part, and hands
' the chosen part code back in codigoPeca. Load centers the form, sets the column layout, fills
' the grid, then sets codigoPeca to "cancelada". That value stays unless aceitar replaces it with
' the code of the current row. Check2 re-runs the fill to hide or show parts with no stock. The
' button, a double-click and Enter all accept.
Imports System.Data.Common

Public Class FrmLocalizaPeca
    ''' <summary>
    ''' Result read by the caller after the form closes: a part code from column 0, or "cancelada"
    ''' if the user left without choosing.
    ''' </summary>
    Public codigoPeca As String
    ''' <summary>
    ''' Query supplied by the caller. Its result must expose every column mostrarDados reads by
    ''' name.
    ''' </summary>
    Public instrucaoSQL As String
    Public mostrar_peca_zerada As Boolean

    Private Sub formatarGrid()
		Grid1.Columns.Item(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns.Item(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns.Item(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns.Item(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


		Grid1.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns.Item(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns.Item(1).Width = 101
		Grid1.Columns.Item(2).Width = 89
		Grid1.Columns.Item(3).Width = 100
		Grid1.Columns.Item(4).Width = 61
		Grid1.Columns.Item(5).Width = 58
		Grid1.Columns.Item(6).Width = 42
		Grid1.Columns.Item(7).Width = 51
		Grid1.Columns.Item(8).Width = 68
		Grid1.Columns.Item(9).Width = 100
        Grid1.Columns.Item(10).Width = 73

        ' When the last-purchase date is turned off, column 9 (100 wide) is hidden and its width
        ' is given to column 3, which goes from 100 to 200.
        If config.mostrarDataUltimaCompraPeca = False Then
            Grid1.Columns.Item(9).Visible = False
            Grid1.Columns.Item(3).Width = 200
        End If

    End Sub

	Private Sub mostrarDados()
		Dim dbLeitura As DbDataReader = Nothing

		' Without a query the grid is left as designed and nothing is read.
		If instrucaoSQL Is Nothing = True Then
			Exit Sub
		End If

		Try
			Grid1.Rows.Clear()
			dbLeitura = selecionarSQL(instrucaoSQL)
			While dbLeitura.Read
                ' A row is kept when its stock is above zero, or when Check2 is unchecked. For
                ' example, a part with quantity 0 is skipped only while Check2 is checked.
                If CDbl(dbLeitura.Item("nqtde_atual")) > 0 Or Check2.Checked = False Then
                    ' Indices 0 to 10 are filled in grid column order. Column 0 carries the part
                    ' code that aceitar returns.
                    Dim linha(11) As String

                    linha(0) = dbLeitura.Item("ncodigo").ToString
                    linha(1) = dbLeitura.Item("cnome").ToString
                    linha(2) = dbLeitura.Item("cdescricao").ToString
                    linha(3) = dbLeitura.Item("cmodelo").ToString
                    linha(4) = dbLeitura.Item("ctamanho").ToString
                    linha(5) = dbLeitura.Item("ccor").ToString
                    linha(6) = dbLeitura.Item("nqtde_atual").ToString
                    linha(7) = dbLeitura.Item("cidentificacao").ToString
                    linha(8) = FormatCurrency(dbLeitura.Item("npreco_venda_vista"), 2)
                    ' Null dates and consignment values leave their cells empty instead of being
                    ' formatted.
                    If IsDBNull(dbLeitura.Item("ddata_ultima_compra")) = False Then linha(9) = formatarData(dbLeitura.Item("ddata_ultima_compra").ToString)
                    If IsDBNull(dbLeitura.Item("nconsignacao")) = False Then linha(10) = dbLeitura.Item("nconsignacao").ToString
                    Grid1.Rows.Add(linha)
                End If
            End While
			dbLeitura.Close()
			' Selecting the first row gives Grid1 a current row, so Enter or the button can accept
			' straight away.
			If Grid1.Rows.Count > 0 Then selecionarLinhaGrid(Grid1, 0, 1)
            criarLinhasBranco(Grid1, 14)
		Catch ex As Exception
			mostrarErro(ex)
			' The reader is closed here too, so a failure during reading does not leave it open.
			If dbLeitura Is Nothing = False Then dbLeitura.Close()
		End Try
	End Sub

	Private Sub Check2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check2.CheckStateChanged
		mostrarDados()
	End Sub

	Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
		Me.Close()
	End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        aceitar()
    End Sub

	Private Sub FrmLocalizaPeca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CentralizaForm(Me)
		formatarGrid()
		mostrarDados()
		' Set after the grid is filled. Closing by CmdSair or the window keeps this value.
		codigoPeca = "cancelada"
	End Sub

    Private Sub aceitar()
        ' Rows with an empty code cell are ignored and the form stays open.
        If Grid1.CurrentRow.Cells.Item(0).Value.ToString = "" Then Exit Sub

        codigoPeca = Grid1.CurrentRow.Cells(0).Value.ToString
        Me.Close()
	End Sub

	Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
		aceitar()
	End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled keeps the grid from acting on Enter itself, so the row that
            ' is current when Enter is pressed is the one accepted.
            e.Handled = True
            aceitar()
        End If
    End Sub

	Private Sub Picture2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture2.Paint

	End Sub
End Class
