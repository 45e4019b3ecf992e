Imports System.Data.Common
''' <summary>
''' Form for one purchase return: it loads the header named by codigoDaDevolucao, lists its returned
''' items in Grid1, and writes item rows straight to peca_devolucao_compra as they are added or
''' removed; saving then writes the grid total and note number back to the header.
''' </summary>
Public Class FrmDevolucaoCompra

	''' <summary>
	''' Key of the devolucao_compra row. It is joined unquoted into the header, item, delete and
	''' update queries, so it must be a numeric code, and it must be set before the form loads
	''' because Load reads it.
	''' </summary>
	Public codigoDaDevolucao As String
	''' <summary>
	''' True when the header row is new. Esc or cancel then deletes that row, and saving skips the
	''' permission check.
	''' </summary>
	Public binclusao As Boolean
	''' <summary>
	''' Reset to False on load and set to True only after the header update runs, so a caller can
	''' tell whether the return was saved.
	''' </summary>
	Public gravouDevolucao As Boolean

	''' <summary>
	''' Readers are kept per query; the methods that use them close them on both the normal path and
	''' the error path.
	''' </summary>
	Private reader As DbDataReader
	Private readerNota As DbDataReader
	Private readerDevolucao As DbDataReader
	Private readerPeca As DbDataReader

	''' <summary>
	''' Shared text buffer that each method rebuilds before running its query.
	''' </summary>
	Private instrucaoSQL As String

	''' <summary>
	''' Fills the purchase fields (Text14 code, Text8 supplier, Text16 date) and the return fields
	''' (Text2 code, Text6 note number, Text4 date); Text14 and Text2 are reused later as keys for
	''' the piece lookup and the item insert.
	''' </summary>
	Public Sub mostrarDadosDevolucao()
		readerDevolucao = Nothing
		Try
			instrucaoSQL = "select dv.nvalor,dv.cnumero,c.ncodigo as codcompra,f.cfantasia,"
			instrucaoSQL = instrucaoSQL & "c.ddata as dataCompra,dv.ncodigo,dv.ddata from fornecedor f,compra c,devolucao_compra dv where "
			instrucaoSQL = instrucaoSQL & "f.ncodigo = c.nfornecedor and c.ncodigo = dv.ncompra and "
			instrucaoSQL = instrucaoSQL & "dv.ncodigo = " & codigoDaDevolucao
			readerDevolucao = selecionarSQL(instrucaoSQL)
			readerDevolucao.Read()
			'dados da compra...
			Text14.Text = readerDevolucao.Item("codcompra").ToString()
			Text8.Text = readerDevolucao.Item("cfantasia").ToString()
			Text16.Text = formatarData(readerDevolucao.Item("dataCompra").ToString())
			'dados da devolução...
			Text2.Text = readerDevolucao.Item("ncodigo").ToString()
			Text6.Text = readerDevolucao.Item("cnumero").ToString()
			Text4.Text = formatarData(readerDevolucao.Item("ddata").ToString())
			' Released before mostra_dados opens its own reader.
			readerDevolucao.Close()
			mostra_dados()
		Catch ex As Exception
			mostrarErro(ex)
			If Not readerDevolucao Is Nothing Then
				readerDevolucao.Close()
			End If
		End Try
	End Sub

	''' <summary>
	''' Column 0 keeps its default style; it holds the peca_devolucao_compra code used by deletes
	''' and by the empty-row tests.
	''' </summary>
	Private Sub formata_Grid()
		'Alinhando cabeçalho
		Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		'Alinhando conteúdo das colunas
		Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		'Dimensionando colunas
		Grid1.Columns(1).Width = 293
		Grid1.Columns(2).Width = 60
		Grid1.Columns(3).Width = 68
		Grid1.Columns(4).Width = 75
		Grid1.Columns(5).Width = 223

		' Totals start at zero and 12 blank rows are added, so Grid1.CurrentRow exists when
		' mostra_dados reads its index.
		Text12.Text = FormatCurrency(0, 2) 'total do grid 
		Text11.Text = 0 'qtde de itens do grid 
		criarLinhasBranco(Grid1, 12)
	End Sub

	''' <summary>
	''' Rebuilds the whole grid from the database, which is why inserts and deletes just call it
	''' again afterward.
	''' </summary>
	Public Sub mostra_dados()
		reader = Nothing
		Try
			'guardando a linha atual do grid
			Dim linhaAtual As Integer = Grid1.CurrentRow.Index
			Grid1.Rows.Clear()
			instrucaoSQL = "select cmotivo,ccor,pdc.ncodigo,s.cdescricao as descsub,p.cmodelo,m.cnome,"
			instrucaoSQL = instrucaoSQL & "cmodelo,ctamanho,pdc.nqtde,pdc.nunitario,pdc.ntotal "
			instrucaoSQL = instrucaoSQL & "from subgrupo s,produto p,marca m,peca pc,peca_devolucao_compra pdc,"
			instrucaoSQL = instrucaoSQL & "item_da_compra ic "
			instrucaoSQL = instrucaoSQL & "where s.ncodigo = p.nsubgrupo and m.ncodigo = p.nmarca and "
			instrucaoSQL = instrucaoSQL & "p.ncodigo = pc.nproduto and pc.ncodigo = ic.npeca and "
			instrucaoSQL = instrucaoSQL & "ic.ncodigo = pdc.nitem_da_compra and "
			instrucaoSQL = instrucaoSQL & "pdc.ndevolucao_compra = " & codigoDaDevolucao
			reader = selecionarSQL(instrucaoSQL)
			' Running sums are kept as text and converted on each row. For example, rows with
			' quantities 1 and 2 and totals 10 and 30 leave Text11 = 3 and Text12 = 40 before
			' currency formatting.
			Text11.Text = 0 'qtde 
			Text12.Text = 0 'valor total
			Do While reader.Read
				' Layout: 0 item code, 1 subgroup/brand/model/colour/size joined by " / ", 2
				' quantity, 3 unit price, 4 total, 5 reason; element 6 is left unset.
				Dim vetor(6) As String
				vetor(0) = reader.Item("nCodigo").ToString()
				vetor(1) = reader.Item("descsub").ToString() & " / " & reader.Item("cnome").ToString() & " / " & reader.Item("cmodelo").ToString() & " / " & reader.Item("ccor").ToString() & " / " & reader.Item("ctamanho").ToString()
				vetor(2) = reader.Item("nqtde").ToString()
				vetor(3) = FormatCurrency(reader.Item("nunitario"), 2)
				vetor(4) = FormatCurrency(reader.Item("ntotal"), 2)
				vetor(5) = reader.Item("cmotivo").ToString()
				Grid1.Rows.Add(vetor)
				Text11.Text = CDbl(Text11.Text) + CDbl(reader.Item("nqtde"))
				Text12.Text = CDbl(Text12.Text) + CDbl(reader.Item("ntotal"))
			Loop
			reader.Close()
			Text12.Text = FormatCurrency(Text12.Text, 2)
			criarLinhasBranco(Grid1, 12)
			' total_grid works on top of the sums left here.
			total_grid()
			selecionarLinhaGrid(Grid1, linhaAtual, 1)
		Catch ex As Exception
			mostrarErro(ex)
			If Not reader Is Nothing Then
				reader.Close()
			End If
		End Try
	End Sub

	''' <summary>
	''' Walks rows from the top and stops at the first row whose first cell is empty. For each
	''' earlier row whose column 3 passes IsDate, it adds column 2 to Text12 and 1 to Text11, then
	''' reformats Text12 as currency.
	''' </summary>
	Private Sub total_grid()
		Dim qtde_linhas As Integer
		qtde_linhas = Grid1.Rows.Count - 1
		For ni = 0 To qtde_linhas
			If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
				Exit For
			End If
			If IsDate(Grid1.Rows.Item(ni).Cells(3).Value) = True Then
				Text12.Text = CDbl(Text12.Text) + CDbl(Grid1.Rows.Item(ni).Cells(2).Value)
				Text11.Text = Val(Text11.Text) + 1
			End If
		Next
		Text12.Text = FormatCurrency(Text12.Text, 2)
	End Sub

	''' <summary>
	''' In inclusion mode the header row is deleted after confirmation and the form closes; in edit
	''' mode the form closes without touching the database.
	''' </summary>
	Private Sub cancelarDevolucao()
		Try
			If binclusao = True Then
				If MsgBox("Deseja relamente cancelar essa devolução?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
					instrucaoSQL = "delete from devolucao_compra where ncodigo = " & codigoDaDevolucao
					executarSQL(instrucaoSQL)
					Me.Close()
				End If
			Else
				Me.Close()
			End If
		Catch ex As Exception
			mostrarErro(ex)
		End Try
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Try
			'Se estiver alterando, checando a permissão...
			If binclusao = False Then
				If possuiPermissao("Movimentações", "Alterar devolução de compras") = False Then
					Exit Sub
				End If
			End If
			Dim numeroNotaDevolucao As String
			'só pode gravar se o grid contiver itens.
			If (Grid1.Rows.Item(0).Cells(0).Value.ToString <> "") And (Text12.Text > 0) Then
				numeroNotaDevolucao = Text6.Text
				'Gravando a devolução...
				instrucaoSQL = "update devolucao_compra set nvalor = " & CvMoedaFB(Text12.Text) & ",cnumero = '" & Replace(numeroNotaDevolucao, "'", "''") & "' where ncodigo = " & codigoDaDevolucao
				executarSQL(instrucaoSQL)
				gravouDevolucao = True
				MsgBox("Ok! A devolução foi registrada com sucesso!", MsgBoxStyle.Information, "Controle de lojas")
				Me.Close()
			Else
				MsgBox("Informe as peças antes de gravar a devolução!", MsgBoxStyle.Information, "Controle de lojas")
			End If
		Catch ex As Exception
			mostrarErro(ex)
		End Try
	End Sub

	Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
		chamarPesquisaPeca()
	End Sub

	''' <summary>
	''' Opens the piece search with no filter, limited to the purchase in Text14. An empty or
	''' "cancelada" result changes nothing; otherwise the item code goes to Text10, whose
	''' TextChanged loads the piece, and Tab moves focus on.
	''' </summary>
	Private Sub chamarPesquisaPeca()
		Dim cSQL As String
		nRetorno = 0
		cSQL = ""
		cRetorno = localizarPecaDevolucaoCompra(cSQL, (Text14.Text))
		If cRetorno <> "" And cRetorno <> "cancelada" Then
			Text10.Text = cRetorno
			SendKeys.Send("{tab}")
		End If
	End Sub

	Private Sub FrmDevolucaoCompra_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If eventArgs.KeyCode = Keys.Escape Then
			cancelarDevolucao()
		End If
	End Sub

	Private Sub FrmDevolucaoCompra_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		prepararTela()
	End Sub

	''' <summary>
	''' Order matters: the grid is formatted and padded before mostrarDadosDevolucao calls
	''' mostra_dados, which reads Grid1.CurrentRow.
	''' </summary>
	Private Sub prepararTela()
		CentralizaForm(Me)
		Limpa_Text(Me)
		formata_Grid()
		mostrarDadosDevolucao()
		gravouDevolucao = False
		Me.ActiveControl = Text13
	End Sub

	Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		tratarTeclas(eventArgs)
	End Sub

	''' <summary>
	''' Text10 holds an item_da_compra code. Non-numeric text, including the empty string set by
	''' limparCampos, skips the query. On a match it fills model, identification, unit price and a
	''' default quantity of 1.
	''' </summary>
	Private Sub Text10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text10.TextChanged
		readerPeca = Nothing
		Try
			If IsNumeric(Text10.Text) Then
				instrucaoSQL = "select ncolecao,produto.cmodelo,peca.cidentificacao,nunitario,"
				instrucaoSQL = instrucaoSQL & "nqtde_atual,nconsignacao from produto,peca,item_da_compra "
				instrucaoSQL = instrucaoSQL & "where produto.ncodigo = peca.nproduto and peca.ncodigo = "
				instrucaoSQL = instrucaoSQL & "item_da_compra.npeca and item_da_compra.ncodigo = " & Text10.Text
				readerPeca = selecionarSQL(instrucaoSQL)
				If readerPeca.Read Then
					Text7.Text = readerPeca.Item("cmodelo").ToString()
					Text13.Text = readerPeca.Item("cidentificacao").ToString()
					Text3.Text = "1" 'definindo qtde padrão
					Text5.Text = FormatCurrency(readerPeca.Item("nunitario"), 2)
				End If
				readerPeca.Close()
			End If
		Catch ex As Exception
			mostrarErro(ex)
			If Not readerPeca Is Nothing Then
				readerPeca.Close()
			End If
		End Try
	End Sub

	Private Sub Text13_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text13.KeyDown
		If eventArgs.KeyCode = Keys.F12 Then
			chamarPesquisaPeca()
		End If
	End Sub

	''' <summary>
	''' Enter searches for the typed identification within the purchase; an empty result calls
	''' msgReg, while "cancelada" does nothing.
	''' </summary>
	Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
		Dim Keyascii As Integer = Asc(eventArgs.KeyChar)
		If Keyascii = 13 Then
			eventArgs.Handled = True
			If Text13.Text <> "" Then
				cRetorno = localizarPecaDevolucaoCompra(Text13.Text, Text14.Text)
				If cRetorno <> "" And cRetorno <> "cancelada" Then
					Text10.Text = cRetorno
					SendKeys.Send("{tab}")
				ElseIf cRetorno = "" Then
					msgReg(Text13)
				End If
			End If
		Else
			' Typing an apostrophe into Text13 is blocked.
			If Keyascii = 39 Then 'aspas
				eventArgs.Handled = True
			End If
		End If
	End Sub

	Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
		tratarTeclas(eventArgs)
	End Sub

	Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
		trata_saida_foco(Me.Text3, 3)
	End Sub

	Private Sub Text5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text5.KeyPress
		Dim Keyascii As Integer = Asc(eventArgs.KeyChar)
		If Keyascii = 13 Then
			eventArgs.Handled = True
			incluirItem()
		End If
	End Sub

	Private Sub Text5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.Leave
		trata_saida_foco(Me.Text5, 2)
	End Sub

	''' <summary>
	''' Nothing is written unless validacao(Me) returns True. The insert lists no columns, so values
	''' follow the table's column order: new id, return code (Text2), quantity, reason, unit price,
	''' purchase item (Text10), total. The total is Text3 times Text5, so quantity 2 at 15,00 gives
	''' 30,00. Afterward the entry fields are cleared and the grid reloads.
	''' </summary>
	Private Sub incluirItem()
		Try
			If validacao(Me) Then
				instrucaoSQL = "insert into peca_devolucao_compra values (" & nextId("peca_devolucao_compra") & "," & Text2.Text & "," & CvMoedaFB(Text3.Text) & ",'" & Replace(Text1.Text, "'", "''") & "'," & CvMoedaFB(Text5.Text) & "," & Text10.Text & "," & CvMoedaFB(Text3.Text * Text5.Text) & ");"
				executarSQL(instrucaoSQL)
				limparCampos()
				mostra_dados()
			End If
		Catch ex As Exception
			mostrarErro(ex)
		End Try
	End Sub

	''' <summary>
	''' Clearing Text10 fires its TextChanged handler, which skips the query because the text is not
	''' numeric.
	''' </summary>
	Private Sub limparCampos()
		Text13.Text = ""
		Text10.Text = ""
		Text7.Text = ""
		Text3.Text = ""
		Text1.Text = ""
		Text5.Text = ""
		Text13.Focus()
	End Sub

	Private Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
		incluirItem()
	End Sub

	Private Sub Button3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
		Try
			' A selected row whose first cell is empty is ignored.
			If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
				If MsgBox("Confirma o estorno dessa devolução?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
					' Removes only the selected item row; the header total is rewritten only when
					' the form is saved.
					instrucaoSQL = "delete from peca_devolucao_compra where ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString
					executarSQL(instrucaoSQL)
					mostra_dados()
				End If
			End If
		Catch ex As Exception
			mostrarErro(ex)
		End Try
	End Sub

	Private Sub Button2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
		limparCampos()
	End Sub

	Private Sub Button4Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
		cancelarDevolucao()
	End Sub

End Class
