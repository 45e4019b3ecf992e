Imports System.Data.Common
Imports System.Windows.Forms.DataVisualization.Charting

Public Class FrmComparativoGraficoVendasPeriodo
	
	''' <summary>
	''' Columns follow the layout Button1Click fills: 0 holds the zero-based month index, 1 the
	''' month name and 2 the year. Column 0 is kept at its minimum width.
	''' </summary>
	Sub formata_Grid()
		
		'*** titulo cabeçalho das colunas
		Me.Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Me.Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Me.Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		
		'*** coluna inteiros
		Me.Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		
		Me.Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		
		Me.Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		
		'*** tamanho das colunas
		Me.Grid1.Columns(0).Width = Me.Grid1.Columns(0).MinimumWidth
		Me.Grid1.Columns(1).Width = 270
		Me.Grid1.Columns(2).Width = 80
	End Sub
	
	''' <summary>
	''' Grid columns are styled before the combos are filled, and focus starts on the month list.
	''' </summary>
	Sub FrmComparativoGraficoVendasPeriodoLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		Call CentralizaForm(Me)
		call formata_Grid
		Call carregarComboAno
		Me.ActiveControl = Me.comboBox1
	End Sub
	
	Sub carregarComboAno()
		Dim i As Integer
		' Offers years from 2003 through five years after the current one.
		For i = 2003 To Now.Year + 5
			comboBox2.Items.Add(i.ToString)
		Next
		' The month list starts with Janeiro at index 0.
		comboBox1.SelectedIndex = Now.Month - 1
		' Setting the text selects the current year among the items just added.
		comboBox2.Text = Now.Year.ToString
	End Sub
	
	''' <summary>
	''' Each click appends one period row. The same month and year may be added more than once, and
	''' each copy becomes its own bar.
	''' </summary>
	Sub Button1Click(sender As Object, e As EventArgs) Handles button1.Click
		Dim dados(3) As String
		' Stores the zero-based month index, which the query turns back into a calendar month by
		' adding 1.
		dados(0) = comboBox1.SelectedIndex.ToString
		dados(1) = comboBox1.Text
		dados(2) = comboBox2.Text
		Grid1.Rows.Add(dados)
		' Moves the selection to the row just added, so Delete acts on it.
		selecionarLinhaGrid(Grid1, (Grid1.Rows.Count - 1), 1)
		comboBox1.Focus()
	End Sub
	
	Sub Button3Click(sender As Object, e As EventArgs) Handles button3.Click
		Close
	End Sub
	
	Sub Grid1KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown
		' Delete removes only the current row and does nothing when no row is current.
		If e.KeyCode = Keys.Delete AndAlso Not IsNothing(Grid1.CurrentRow) Then
			Grid1.Rows.Remove(Grid1.CurrentRow)
		End If
	End Sub
	
	Sub FrmComparativoGraficoVendasPeriodoKeyPress( sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
		Call tratarTeclas(e)
	End Sub
	
	Sub Button2Click(sender As Object, e As EventArgs) Handles button2.Click
		' The chart needs at least one period row.
		If Grid1.Rows.Count() = 0 Then
			MsgBox("Você não selecionou nenhum período!",MsgBoxStyle.Information + MsgBoxStyle.OkOnly,"Controle de lojas")
			Return
		End If
		Call gerarGraficoComparativoVendas
	End Sub

	Sub gerarGraficoComparativoVendas()
		Dim dr as DbDataReader = Nothing
		Try
			' Clearing first keeps repeated clicks from stacking points from earlier runs.
			Me.chart1.Series(0).Points.Clear
			Dim i As Integer
			' Runs one query per row, so bars appear in grid order. A row holding index 0 and year
			' 2010 sums sales of month 1 of 2010, leaving out rows whose type is 'D'.
			For i = 0 To (Grid1.Rows.Count - 1)
				dr = selecionarSql("select sum(venda.nfaturamento) from venda " & _
				                   "where extract(year from venda.ddata) = " & CInt(Grid1.Rows.Item(i).Cells(2).Value) & _
				                   " and extract(month from venda.ddata) = " & (CInt(Grid1.Rows.Item(i).Cells(0).Value) + 1) & " and venda.ctipo <> 'D'")
				dr.Read()
				Dim vendas As Double
				Dim periodo as String = Grid1.Rows.Item(i).Cells(1).Value.ToString & " de " & Grid1.Rows.Item(i).Cells(2).Value.ToString
				' A sum over no matching rows comes back as NULL and is charted as 0. The column
				' is read by the name "sum".
				If IsDBNull(dr.Item("sum")) Then
					vendas = 0
				Else
					vendas = dr.Item("sum")
				End If
				Me.chart1.Series(0).Points.Add(criarDataPoint(periodo,vendas))
				' Each reader is closed before the next row's query opens another.
				dr.Close
			Next
			' The name comes from the current millisecond, 0 to 999. The temp folder must exist
			' under the working directory.
			Dim caminho As String = Environment.CurrentDirectory & "\temp\" & Now.Millisecond & ".bmp"
			Me.chart1.SaveImage(caminho,DataVisualization.Charting.ChartImageFormat.Bmp)
			relatorioGraficoComparativoVendasPeriodo("Gráfico comparativo de vendas por período", caminho)
		Catch ex As Exception
			mostrarErro(ex)
			' Closes the reader left open when the failure came in the middle of the loop.
			If Not dr Is Nothing Then dr.Close()
		End Try
	End Sub

	Function criarDataPoint(periodo As String, vendas As Double) As DataVisualization.Charting.DataPoint
		' For example, 1234.5 is shown as "R$ 1234.50".
		Dim p As New DataVisualization.Charting.DataPoint(0, vendas) With {.AxisLabel = periodo, .CustomProperties = "LabelStyle=Bottom", .IsValueShownAsLabel = true, .LabelFormat = "R$ 0.00"}
		Return p
	End Function
End Class
