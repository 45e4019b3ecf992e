Imports System.Text.RegularExpressions
''' <summary>
''' Form that shows one sale and its SAT CF-e data, and lets the user send the coupon's cancellation
''' to the SAT.
''' </summary>
Public Class FrmCancelamentoCFeSAT

	''' <summary>
	''' Sale id set by the caller before the form loads; it must parse as a Long, or loading fails
	''' and the error is shown.
	''' </summary>
	Public codigoVenda As String
	''' <summary>
	''' Raw SAT sale response, split on "|": field 7 holds the timestamp and field 8 the key. When
	''' it is empty, loading skips the SAT data and confirming shows a message instead of
	''' cancelling.
	''' </summary>
	Public retornoVenda As String
	''' <summary>
	''' Key taken from field 8 of retornoVenda while loading, and later sent with the cancellation
	''' XML.
	''' </summary>
	Private chaveConsulta As String

	''' <summary>
	''' Shared by every query method and overwritten by each one, so it only holds the most recent
	''' statement.
	''' </summary>
	Dim instrucaoSQL As String
	Dim codigoItem As String
	Dim readerCliente As Common.DbDataReader
	Dim readerVenda As Common.DbDataReader
	Dim readerAutorizado As Common.DbDataReader
	Dim readerItemVenda As Common.DbDataReader
	Dim readerProduto As Common.DbDataReader
	Dim readerFuncionario As Common.DbDataReader

	''' <summary>
	''' Order matters: the grid and panel are reset first, so anything mostra_dados_venda does not
	''' fill, through an empty id or an exception, stays blank.
	''' </summary>
	Private Sub FrmCancelamentoCFeSATLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		CentralizaForm(Me)
		Limpa_Text(Me)
		formata_Grid()
		limpa_painel()
		mostra_dados_venda()
	End Sub

	''' <summary>
	''' Expects the eight designer columns to exist, and ends by padding the grid with 15 blank
	''' rows.
	''' </summary>
	Private Sub formata_Grid()
		Grid1.Rows.Clear()

		'Alinha os cabe,alhos
		Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

		Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

		' The first and last columns shrink to their minimum width, while the others get fixed
		' pixel widths.
		Grid1.Columns(0).Width = Grid1.Columns(0).MinimumWidth
		Grid1.Columns(1).Width = 293
		Grid1.Columns(2).Width = 55
		Grid1.Columns(3).Width = 81
		Grid1.Columns(4).Width = 81
		Grid1.Columns(5).Width = 104
		Grid1.Columns(6).Width = 110
		Grid1.Columns(7).Width = Grid1.Columns(7).MinimumWidth

		criarLinhasBranco(Grid1, 15)
	End Sub
	''' <summary>
	''' Blanks every display field, and pads the grid again so the emptied grid keeps its 15-row
	''' look.
	''' </summary>
	Private Sub limpa_painel()
		TextCodigoVenda.Text = ""
		TextCodigoCliente.Text = ""
		TextNomeCliente.Text = ""
		TextCodigoAutorizado.Text = ""
		TextNomeAutorizado.Text = ""
		TextObs.Text = ""
		LabelDataVenda.Text = ""
		LabelHoraVenda.Text = ""
		LabelCondicaoPagto.Text = ""
		LabelNumeroNota.Text = ""
		Grid1.Rows.Clear()
		LabelCFe.Text = ""
		LabelPecasAdicionadas.Text = ""
		TextTotal.Text = ""
		TextValorFinal.Text = ""
		criarLinhasBranco(Grid1, 15)

	End Sub
	''' <summary>
	''' Fills the header from the sale, customer and payment-condition join, then loads the items
	''' and the SAT fields. Any failure is reported and the open readers are closed.
	''' </summary>
	Private Sub mostra_dados_venda()
		' Reset so the catch block closes only readers opened during this call.
		readerVenda = Nothing
		readerAutorizado = Nothing
		Try
			If Not String.IsNullOrEmpty(codigoVenda) Then
				'pega os dados da venda
				instrucaoSQL = "select v.ncodigo as codvenda, cforma_pagto, v.cnumero, c.ncodigo as codcliente, c.cfantasia as cliente, " & _
												  "nautorizado, v.cobs, v.nvalor_corrigido, cd.cdescricao " & _
												  "from " & _
												  "cliente c, " & _
												  "venda v, " & _
												  "condicao_pagto cd " & _
												  "where " & _
												  "c.ncodigo = v.ncliente " & _
												  "and cd.ncodigo = v.ncondicao " & _
												  "and v.ncodigo = " & Long.Parse(codigoVenda).ToString
				' Long.Parse keeps non-numeric text out of the query, because it throws first and
				' the catch reports the error.
				readerVenda = selecionarSQL(instrucaoSQL)
				' Read's result is not checked. If no sale matches, the first column access throws
				' and goes to the catch.
				readerVenda.Read()

				TextCodigoVenda.Text = readerVenda("codvenda").ToString
				LabelNumeroNota.Text = readerVenda("cnumero").ToString
				TextCodigoCliente.Text = readerVenda("codcliente").ToString
				TextNomeCliente.Text = readerVenda("cliente").ToString
				TextObs.Text = readerVenda("cobs").ToString
				TextValorFinal.Text = FormatCurrency(readerVenda("nvalor_corrigido"), 2)
				' AndAlso lets CInt run only when the value is not DBNull. A zero id means no
				' authorized person, so no lookup is made.
				If Not IsDBNull(readerVenda("nautorizado")) AndAlso CInt(readerVenda("nautorizado")) <> 0 Then
					instrucaoSQL = "select ncodigo,cnome from autorizado where ncodigo = " & readerVenda("nautorizado").ToString
					readerAutorizado = selecionarSQL(instrucaoSQL)
					readerAutorizado.Read()
					TextCodigoAutorizado.Text = readerAutorizado("nCodigo").ToString
					TextNomeAutorizado.Text = readerAutorizado("cnome").ToString
					readerAutorizado.Close()
				End If
				LabelCondicaoPagto.Text = readerVenda("cdescricao").ToString & " " & readerVenda("cforma_pagto").ToString
				' Closed before mostra_itens runs. That method reads the sale id from
				' TextCodigoVenda, which was filled above.
				readerVenda.Close()

				'carrega os itens vendidos
				mostra_itens()

				'carrega os dados do sat
				mostra_dados_sat(retornoVenda)
			Else
				limpa_painel()
			End If
		Catch exception As Exception
			mostrarErro(exception)
			If readerVenda IsNot Nothing Then
				readerVenda.Close()
			End If

			If readerAutorizado IsNot Nothing Then
				readerAutorizado.Close()
			End If
		End Try
	End Sub
	''' <summary>
	''' Rebuilds the item grid for the sale shown in TextCodigoVenda, recomputes the piece count and
	''' total, and keeps the previously selected row index.
	''' </summary>
	Public Sub mostra_itens()

		readerItemVenda = Nothing
		Try
			' Index 0 is the fallback when no row is current.
			Dim indiceSelecionado As Integer = 0
			If Not Grid1.CurrentRow Is Nothing Then
				indiceSelecionado = Grid1.CurrentRow.Index
			End If

			Grid1.Rows.Clear()

			instrucaoSQL = "select ctamanho, peca.cidentificacao, peca.npreco_venda_vista as valorOriginal, funcionario.cnome as funcionario, peca.ncodigo as codpeca, peca.ccor, item_da_venda.ncodigo, subgrupo.cdescricao as descsub, unidade.cabreviacao, produto.cmodelo, marca.cnome, cmodelo,item_da_venda.nqtde,item_da_venda.nunitario,item_da_venda.ntotal from  venda,item_da_venda,peca,produto,marca,unidade,subgrupo,funcionario where venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca =peca.ncodigo and item_da_venda.nfuncionario = funcionario.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nunidade = unidade.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and venda.ncodigo = " & Long.Parse(TextCodigoVenda.Text).ToString

			readerItemVenda = selecionarSQL(instrucaoSQL)
			Dim total As Double = 0
			LabelPecasAdicionadas.Text = "0"
			Do While readerItemVenda.Read()
				' Slots 0 to 7 fill the eight grid columns: item id, a description joined by " \
				' ", quantity, list price, unit price, line total, employee and piece code.
				Dim linha(8) As String
				linha(0) = readerItemVenda("nCodigo").ToString
				linha(1) = (readerItemVenda("cidentificacao").ToString & " \ " & readerItemVenda("descsub").ToString & " \ " & readerItemVenda("cnome").ToString & " \ " & readerItemVenda("cmodelo").ToString & " \ " & readerItemVenda("ccor").ToString & " \ " & readerItemVenda("ctamanho").ToString)
				linha(2) = readerItemVenda("nqtde").ToString
				linha(3) = FormatCurrency(readerItemVenda("valorOriginal"), 2)
				linha(4) = FormatCurrency(readerItemVenda("nunitario"), 2)
				linha(5) = FormatCurrency(readerItemVenda("ntotal"), 2)
				linha(6) = readerItemVenda("funcionario").ToString
				linha(7) = readerItemVenda("codPeca").ToString
				LabelPecasAdicionadas.Text = (CDbl(LabelPecasAdicionadas.Text) + CDbl(readerItemVenda("nqtde")))
				' Sums the stored line totals, not quantity times unit price.
				total += CDbl(readerItemVenda("ntotal"))

				Grid1.Rows.Add(linha)
			Loop

			readerItemVenda.Close()
			LabelPecasAdicionadas.Text = LabelPecasAdicionadas.Text & " peça(s) adicionada(s)"
			TextTotal.Text = FormatCurrency(total, 2)

			criarLinhasBranco(Grid1, 15)
			' Pads the grid first, then selects the remembered index in column 1.
			selecionarLinhaGrid(Grid1, indiceSelecionado, 1)
		Catch exception As Exception
			mostrarErro(exception)
			If readerItemVenda IsNot Nothing Then
				readerItemVenda.Close()
			End If
		End Try
	End Sub
	''' <summary>
	''' Does nothing for an empty response, so the CF-e label stays blank. A response with fewer
	''' than nine fields throws to the caller's catch.
	''' </summary>
	Private Sub mostra_dados_sat(ByVal retorno As String)
		Dim camposResposta As String()
		If String.IsNullOrEmpty(retorno) Then
			Exit Sub
		End If
		' The pipe is escaped because an unescaped "|" is regex alternation.
		camposResposta = Regex.Split(retorno, "\|")

		chaveConsulta = camposResposta(8)
		LabelCFe.Text = chaveConsulta

		carregarDataHora(camposResposta(7))
	End Sub
	''' <summary>
	''' Reads a 14-digit yyyyMMddHHmmss string by position. Each slice is converted to Integer
	''' implicitly, so non-digits or an impossible date throw.
	''' </summary>
	Private Sub carregarDataHora(ByVal timeStamp As String)

		Dim dia As String = timeStamp.Substring(0, 8)
		Dim horario As String = timeStamp.Substring(8)

		Dim ano As Integer = dia.Substring(0, 4)
		Dim mes As Integer = dia.Substring(4).Substring(0, 2)
		Dim diaF As Integer = dia.Substring(6)

		Dim hora As Integer = horario.Substring(0, 2)
		Dim minutos As Integer = horario.Substring(2).Substring(0, 2)
		' Takes everything after the minutes, so any trailing characters become part of the
		' seconds value.
		Dim segundos As Integer = horario.Substring(4)

		Dim dataHora As New DateTime(ano, mes, diaF, hora, minutos, segundos)
		LabelDataVenda.Text = Format(dataHora, "dd/MM/yyyy")
		LabelHoraVenda.Text = Format(dataHora, "HH:mm:ss")
	End Sub
	Private Sub CmdCancelarClick(sender As Object, e As EventArgs) Handles CmdCancelar.Click
		Me.Close()
	End Sub

	''' <summary>
	''' The response is checked before any SAT call is made.
	''' </summary>
	Private Sub CmdConfirmarClick(sender As Object, e As EventArgs) Handles CmdConfirmar.Click
		If Not String.IsNullOrEmpty(retornoVenda) Then
			cancelarCupomFiscal()
		Else
			MsgBox("Nenhum CF-e disponível para cancelamento.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Controle de lojas")
		End If
	End Sub
	''' <summary>
	''' Steps run in order: check the SAT, ask the user, build the XML, send it with the key, check
	''' the reply, update the sale, notify the user, close the form, and print the extract. A
	''' rejected reply stops the process before the database update. Any exception is shown as its
	''' message.
	''' </summary>
	Private Sub cancelarCupomFiscal()
		Try
			If Not isSatOperacional() Then
				Throw New Exception("O SAT não está operável no momento, por favor verifique.")
			End If
			If confirmarCancelamento() Then
				Dim xml As String = gerarCancelamentoXmlSAT(codigoVenda, retornoVenda)
				Dim retornoCancelamento As String = enviarDadosCancelamento(chaveConsulta, xml)
				If Not isCancelamentoRealizadoComSucesso(retornoCancelamento) Then
					MsgBox("Não foi possível cancelar o cupom fiscal. Verifique se o CF-e emitido esteja no prazo de 30 (trinta) minutos anterior ao seu envio ou verifique se o mesmo já esteja cancelado.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Controle de lojas")
					Exit Sub
				End If
				' The sale is updated only after the SAT has accepted the cancellation.
				executarUpdateCancelamentoSAT(codigoVenda, retornoCancelamento)
				MsgBox("Cupom fiscal cancelado com sucesso.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Controle de lojas")
				Close()
				' Runs after Close, using codigoVenda, retornoVenda and the SAT reply. Its
				' exceptions are still caught below.
				gerarExtratoCancelamento(codigoVenda, retornoVenda, retornoCancelamento)
			End If
		Catch exception As Exception
			MsgBox(exception.Message)
		End Try
	End Sub
	Private Function confirmarCancelamento() As Boolean
		' True only when the user answers Yes.
		Dim result As Boolean = MsgBox("O cancelamento do cupom fiscal será emitido ao SAT e estará gerando um extrato de cancelamento. Deseja prosseguir?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes
		Return result
	End Function
End Class
