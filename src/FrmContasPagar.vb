' Lists payable accounts from view_contas_a_pagar in Grid1, using one of four filter modes chosen
' in Combo1: launch number only, due-date range, supplier, or due-date range plus supplier. From
' the selected row the user can open the payment, edit, delete, view-payments and view-origin
' actions. mostra_dados builds the query, fills the grid and keeps a row count in Text2 and a
' balance total in Text1. Changing the mode, the dates or the supplier code calls
' limparCamposTela, so results appear only after Command1 runs the search again. Row actions read
' column 0 as the account code, column 7 as the open balance and column 8 as the origin type.
Imports System.Data.Common
Imports Npgsql
Imports jalrovan.ModuloValidacoes
Imports jalrovan.ModuloInicial
Imports jalrovan.ModuloDataBase

Partial Public Class FrmContasPagar

    ' conexao com banco de dados
    Private reader As DbDataReader
    ''' <summary>
    ''' Each reader belongs to one method: reader to mostra_dados, readerFornecedor to
    ''' localizarFornecedor and readerCompras to menuVisualizarOrigem_Click. Each method closes its
    ''' reader on both the normal path and the error path.
    ''' </summary>
    Private readerFornecedor As DbDataReader
    Private readerCompras As DbDataReader
    ''' <summary>
    ''' Shared scratch text that every query method overwrites before calling selecionarSQL or
    ''' executarSQL, so its value means nothing between calls.
    ''' </summary>
    Private instrucaoSQL As String

    ' formata o grid
    Private Sub formata_Grid()
		' Only columns 1 to 7 get alignment and width here; columns 0 and 8 keep their designer
		' settings.
		Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

		Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

		Grid1.Columns(1).Width = 250
		Grid1.Columns(2).Width = 95
		Grid1.Columns(3).Width = 110
		Grid1.Columns(4).Width = 100
		Grid1.Columns(5).Width = 70
		Grid1.Columns(6).Width = 100
		Grid1.Columns(7).Width = 102

		' After layout, the grid and totals are put in the same empty state that limparCamposTela
		' produces.
		Call criarLinhasBranco(Grid1, 15)
		Text1.Text = FormatCurrency(0, 2)
		Text2.Text = 0
	End Sub

	' mostra dados na grid
	Public Sub mostra_dados()
		reader = Nothing
		Dim nNumeroLinhaCorrente As Integer

		Try
			' The selected index is saved before the grid is cleared so selecionarLinhaGrid can
			' reselect that position after the reload; for example, if row 4 was current, row 4 is
			' selected again.
			nNumeroLinhaCorrente = Grid1.CurrentRow.Index
			Select Case Combo1.SelectedIndex
				Case 0
					' Every mode matches txtNumero anywhere in cnumero_lancamento, ignoring case.
					' Single quotes are doubled so the typed text stays inside the literal; for
					' example, D'A becomes 'D''A'.
					instrucaoSQL = "select * from view_contas_a_pagar where upper(cnumero_lancamento) like upper('%" + txtNumero.Text.Replace("'", "''") + "%') order by vencimento"
				Case 1
					' Both picker dates pass through CvDataFB before quoting, and between includes
					' both ends of the range.
					instrucaoSQL = "select * from view_contas_a_pagar where vencimento between '" + CvDataFB(DTPicker1.Value.ToString) + "' and '" + CvDataFB(DTPicker2.Value.ToString) + "' and upper(cnumero_lancamento) like upper('%" + txtNumero.Text.Replace("'", "''") + "%') order by vencimento"
				Case 2
					' The supplier modes go ahead if either the code box or the name box has text,
					' but the query uses only Text10 through CLng. If Text10 is not numeric, CLng
					' raises and the Catch shows the error.
					If Text10.Text <> "" Or Text15.Text <> "" Then
						instrucaoSQL = "select * from view_contas_a_pagar where codigo_fornecedor = " + CLng(Text10.Text).ToString + " and upper(cnumero_lancamento) like upper('%" + txtNumero.Text.Replace("'", "''") + "%') order by vencimento"
					Else
						MsgBox("Informe o fornecedor!", MsgBoxStyle.Information, "Controle de lojas")
						Exit Sub
					End If
				Case 3
					If Text10.Text <> "" Or Text15.Text <> "" Then
						instrucaoSQL = "select * from view_contas_a_pagar where vencimento between '" + CvDataFB(DTPicker1.Value.ToString) + "' and '" + CvDataFB(DTPicker2.Value.ToString) + "' and codigo_fornecedor = " + CLng(Text10.Text).ToString + " and upper(cnumero_lancamento) like upper('%" + txtNumero.Text.Replace("'", "''") + "%') order by vencimento"
					Else
						MsgBox("Informe o fornecedor!", MsgBoxStyle.Information, "Controle de lojas")
						Exit Sub
					End If
			End Select

			' Clearing happens only after a query string exists, so the early exits above leave
			' the previous results on screen.
			Grid1.Rows.Clear()

			reader = selecionarSQL(instrucaoSQL)

			Text1.Text = FormatCurrency(0, 2)
			Text2.Text = 0
			While reader.Read = True
				Dim saldo As Double
				Dim linha(9) As String

				' The balance is the installment value minus the amount paid; for example, 500.00
				' with 200.00 paid gives 300.00 in column 7 and adds 300.00 to Text1.
				saldo = CDbl(reader.Item("valor_parcela")) - CDbl(reader.Item("valor_pago"))
				' The slot order must match the columns that the row actions read: 0 is the code,
				' 7 the balance and 8 the origin type.
				linha(0) = reader.Item("codigo_conta").ToString
				linha(1) = reader.Item("nome_fornecedor").ToString
				linha(2) = formatarData(reader.Item("vencimento").ToString)
				linha(3) = reader.Item("tipo_documento").ToString
				linha(4) = reader.Item("numero_docto").ToString
				linha(5) = reader.Item("parcela").ToString
				linha(6) = FormatCurrency(reader.Item("valor_pago").ToString, 2)
				linha(7) = FormatCurrency(saldo, 2)
				linha(8) = reader.Item("tipo").ToString

				Grid1.Rows.Add(linha)

				' Both totals are kept as text. Text1 is parsed back from its own currency format
				' with CDbl on every row, so that format must stay readable by CDbl under the
				' current culture.
				Text2.Text = CInt(Text2.Text) + 1
				Text1.Text = FormatCurrency(CDbl(Text1.Text) + saldo, 2)

			End While
				reader.Close()

				' Padding rows are appended only after the real rows, and then the saved selection
				' is restored.
				criarLinhasBranco(Grid1, 15)
				selecionarLinhaGrid(Grid1, nNumeroLinhaCorrente, 1)
		Catch ex As Exception
			mostrarErro(ex)
			' reader is still Nothing if the failure happened before selecionarSQL returned, which
			' is why it is checked before closing.
			If Not reader Is Nothing Then
				reader.Close()
			End If
		End Try
	End Sub

	Private Sub limparCamposTela()
		Grid1.Rows.Clear()
		Call criarLinhasBranco(Grid1, 15)
		Text1.Text = FormatCurrency(0, 2)
		Text2.Text = 0
	End Sub

	''' <summary>
	''' Any change to a filter input empties the grid, so the rows shown always belong to the filter
	''' on screen.
	''' </summary>
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        Call limparCamposTela()
    End Sub

    Public Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Call mostra_dados()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Call chamarBaixaContaPagar()
    End Sub

    Private Sub chamarBaixaContaPagar()
		' The permission check comes first, so a user without rights gets no dialog even on a
		' valid row.
		If possuiPermissao("Financeiros", "Incluir baixa no contas a pagar") = False Then
			Exit Sub
		End If

		' se nao houver conta cadastrada no grid
		If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
			Exit Sub
		End If

		' envia o valor da conta para a tela
		FrmBaixaContasPagar.valorConta = CDbl(Grid1.CurrentRow.Cells(7).Value.ToString)
		' ShowDialog blocks until the form closes. Dispose then releases the default instance, so
		' the next access creates a new form.
		FrmBaixaContasPagar.ShowDialog()
		FrmBaixaContasPagar.Dispose()
	End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Me.Close()
    End Sub

    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		Call chamarBuscaFornecedor()
    End Sub

    Private Sub chamarBuscaFornecedor()
		' This flag is set before the lookup opens. After it closes, a nonzero nRetorno is taken
		' as the chosen supplier code.
		FrmConsultaFornecedores.bChamadaDoCadastro = False
		FrmConsultaFornecedores.ShowDialog()
		FrmConsultaFornecedores.Dispose()
		If nRetorno <> 0 Then
			' Assigning Text10 raises TextChanged, which clears the grid, and then
			' localizarFornecedor fills the supplier name.
			Text10.Text = nRetorno
			Call localizarFornecedor()
		End If
	End Sub

    Private Sub DTPicker1_CloseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.CloseUp
		Call limparCamposTela()
	End Sub

    Private Sub DTPicker2_CloseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker2.CloseUp
		Call limparCamposTela()
	End Sub

    Private Sub FrmContasPagar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call CentralizaForm(Me)
		Call formata_Grid()

		' The form opens in mode 1 (due-date range) with both dates set to today, but no search
		' runs until Command1 is used.
		DTPicker1.Value = Today
		DTPicker2.Value = Today
		Combo1.SelectedIndex = 1

		Me.ActiveControl = Combo1
    End Sub

    Private Sub FrmContasPagar_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode

        ' F5 only moves focus to the search button and does not run the search.
        If KeyCode = System.Windows.Forms.Keys.F5 Then
            Command1.Focus()
        End If
    End Sub

	Private Sub FrmContasPagar_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Call tratarTeclas(eventArgs)
	End Sub

	Private Sub Grid1_DblClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
		If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
			Call chamarBaixaContaPagar()
		End If
	End Sub

	''' <summary>
	''' The edit form receives nothing from this screen; it opens only after the permission check
	''' and the non-empty row check.
	''' </summary>
	Public Sub menuAlterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles alterarAContaSelecionadaToolStripMenuItem.Click
		If possuiPermissao("Financeiros", "Alterar contas a pagar") = False Then
			Exit Sub
		End If

		If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
			Exit Sub
		End If

		FrmAlteracaoContaPagar.ShowDialog()
		FrmAlteracaoContaPagar.Dispose()
	End Sub

	Public Sub menuExcluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles excluirAContaSelecionadaToolStripMenuItem.Click
		Try
			If possuiPermissao("Financeiros", "Excluir contas a pagar") = False Then
				Exit Sub
			End If

			If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
				If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
					' The delete goes to the table that matches the row's origin. COMPRAS rows use
					' conta_pagar_compra, and any other value uses conta_pagar_diverso, keyed by
					' the code in column 0. The list is then reloaded so the totals reflect the
					' removal.
					If Grid1.CurrentRow.Cells(8).Value.ToString = "COMPRAS" Then
						instrucaoSQL = "delete from conta_pagar_compra where ncodigo = " + Grid1.CurrentRow.Cells(0).Value.ToString
					Else
						instrucaoSQL = "delete from conta_pagar_diverso where ncodigo = " + Grid1.CurrentRow.Cells(0).Value.ToString
					End If
					executarSQL(instrucaoSQL)
					mostra_dados()
				End If
			End If
		Catch ex As Exception
			mostrarErro(ex)
		End Try
	End Sub

	Public Sub menuVerBaixas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles visualizarBaixasToolStripMenuItem.Click
		If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
			' The type is set before showing so the payments form opens on payable accounts.
			FrmMostraBaixaContaPaga.ctipo_conta = "A PAGAR"
			FrmMostraBaixaContaPaga.ShowDialog()
			FrmMostraBaixaContaPaga.Dispose()
		End If
	End Sub

	Public Sub menuVisualizarOrigem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles visualizarOrigemDessaContaToolStripMenuItem.Click
        readerCompras = Nothing

		Try
			If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
				Dim numeroCompra As String

				' Purchase rows look up ncompra and open the purchase form in non-insert mode for
				' it. Other rows look up nentradacp and open the entry form for it. If the lookup
				' returns no row, Item raises and the Catch reports the error.
				If Grid1.CurrentRow.Cells(8).Value.ToString = "COMPRAS" Then
					instrucaoSQL = "select ncompra from conta_pagar_compra where ncodigo = " + Grid1.CurrentRow.Cells(0).Value.ToString
					readerCompras = selecionarSQL(instrucaoSQL)

					readerCompras.Read()
					numeroCompra = readerCompras.Item("ncompra").ToString
					readerCompras.Close()

					FrmAberturaCompra.binclusao = False
					FrmAberturaCompra.codigoCompra = numeroCompra
					FrmAberturaCompra.ShowDialog()
					FrmAberturaCompra.Dispose()
				Else
					instrucaoSQL = "select nentradacp from conta_pagar_diverso where ncodigo = " + Grid1.CurrentRow.Cells(0).Value.ToString
					readerCompras = selecionarSQL(instrucaoSQL)

					readerCompras.Read()
					numeroCompra = readerCompras.Item("nentradacp").ToString
					readerCompras.Close()

					FrmLancamentoContasPagar.binclusao = False
					FrmLancamentoContasPagar.nCodigoConta = numeroCompra
					FrmLancamentoContasPagar.ShowDialog()
					FrmLancamentoContasPagar.Dispose()
				End If
			End If
		Catch ex As Exception
			mostrarErro(ex)
			If Not readerCompras Is Nothing Then readerCompras.Close()
		End Try
	End Sub

    Private Sub Text10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text10.TextChanged
        Call limparCamposTela()
    End Sub

    Private Sub Text10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text10.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.F12
                Call chamarBuscaFornecedor()
        End Select
    End Sub

    Private Sub Text10_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text10.Validating
        ' A numeric code that matches no supplier cancels validation, which keeps focus in the
        ' box, and clears the name. Non-numeric text, including an empty box, only clears the
        ' name.
        If IsNumeric(Text10.Text) Then
            If localizarFornecedor() = False Then
                eventArgs.Cancel = True
                Call msgReg(Text10)
                Text15.Text = ""
            End If
        Else
            Text15.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a supplier with this code exists and the code is above zero; for
    ''' example, 0 or -3 never match. Any error is shown and the result is False.
    ''' </summary>
    Private Function localizarFornecedor() As Boolean
        readerFornecedor = Nothing

        Try
            localizarFornecedor = False
            instrucaoSQL = "select cfantasia from fornecedor where ncodigo = " + CLng(Text10.Text).ToString + " and ncodigo > 0"
            readerFornecedor = selecionarSQL(instrucaoSQL)
            If readerFornecedor.Read = True Then
                Text15.Text = readerFornecedor.Item("cfantasia").ToString
                localizarFornecedor = True
            End If
            readerFornecedor.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerFornecedor Is Nothing Then
                readerFornecedor.Close()
            End If
            localizarFornecedor = False
        End Try
    End Function

	Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
		' Marking Enter as handled stops the grid from moving the selection to the next row.
		If e.KeyCode = System.Windows.Forms.Keys.Enter Then
			e.Handled = True
		End If
	End Sub

	Private Sub Command3Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command3.Click
		' Opens the row-action menu at the current cursor position.
		contextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
	End Sub

	Public Sub DTPicker2ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPicker2.ValueChanged

	End Sub

	Public Sub Label6Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label6.Click

	End Sub

	Private Sub Grid1CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

	End Sub
End Class
