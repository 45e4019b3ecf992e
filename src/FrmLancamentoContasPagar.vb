' Form for entering or editing a payable entry: a header row in entradacp and its installments in
' conta_pagar_diverso, shown one per grid row. The caller sets binclusao and, for edits,
' nCodigoConta before showing the form. Load then calls prepararTela, which resets the fields and
' either reserves a new code or loads the stored entry through mostra_dados. Choosing a payment
' condition rebuilds the installment grid from the description, value and date fields, and grid
' cells are edited through the floating Text9 box and the List1 list. CmdOk_Click rewrites the
' header and replaces the entry's installments through a fixed order of SQL statements.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class FrmLancamentoContasPagar
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True when the form creates a new entry, False when it edits the one named by nCodigoConta.
    ''' prepararTela and CmdOk_Click both read it, so it must be set before the form loads.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Code of the entry to load in edit mode. It is passed through codigoSQL, so it must parse as
    ''' a whole number or mostra_dados reports an error.
    ''' </summary>
    Public nCodigoConta As String
	''' <summary>
	''' The readers are fields so that each Catch block can close whichever one was opened before a
	''' failure.
	''' </summary>
	Dim readerEntrada As System.Data.Common.DbDataReader
	Dim readerConta As System.Data.Common.DbDataReader
    Dim readerFornecedor As System.Data.Common.DbDataReader
    Dim readerCondicao As System.Data.Common.DbDataReader
    Dim readerTipoDocumento As System.Data.Common.DbDataReader
	''' <summary>
	''' Holds the SQL text last built by any method; no method relies on the value left by an
	''' earlier call.
	''' </summary>
	Dim instrucaoSQL As String
	
	''' <summary>
	''' Loads the header of entry nCodigoConta, joined with its payment condition to get the
	''' description, then its installments into Grid1, then the supplier name. If no header row
	''' matches, the fields stay as prepararTela left them.
	''' </summary>
	Private Sub mostra_dados()
		' Cleared first so the Catch block can tell which readers were actually opened.
		readerEntrada = Nothing
		readerConta = Nothing
		Try
			
            Grid1.Rows.Clear()
			
			InstrucaoSQL = "Select * from entradacp,condicao_pagto where condicao_pagto.ncodigo = entradacp.ncondicao_pagto and entradacp.ncodigo = " & codigoSQL(nCodigoConta)
			
            readerEntrada = selecionarSQL(InstrucaoSQL)
			
            If readerEntrada.Read() Then
				
                Text7.Text = nCodigoConta
                Text1.Text = readerEntrada("cnumero_documento").ToString
                Text10.Text = readerEntrada("nfornecedor").ToString
                Text2.Text = formatarData(readerEntrada("ddata_entrada").ToString)
                Text3.Text = FormatCurrency(readerEntrada("nvalor"), 2)
                Text4.Text = readerEntrada("chistorico").ToString
                Text5.Text = readerEntrada("ncondicao_pagto").ToString
                Text6.Text = readerEntrada("cdescricao").ToString	

                InstrucaoSQL = "select conta_pagar_diverso.*, (select tipo_documento.cdescricao from tipo_documento where tipo_documento.ncodigo = conta_pagar_diverso.ntipo_documento) as ctipo from conta_pagar_diverso where nentradacp = " & codigoSQL(nCodigoConta) & " order by ncodigo"
				
                readerConta = selecionarSQL(InstrucaoSQL)

                Do While readerConta.Read()

                    ' Five cells, indices 0 to 4, one for each grid column: installment, due date,
                    ' amount, document and document type.
                    Dim linha(4) As String

                    linha(0) = readerConta("cparcela").ToString()
                    linha(1) = formatarData(readerConta("dvencimento").ToString)
                    linha(2) = FormatCurrency(readerConta("nvalor_parcela"), 2)
                    linha(3) = readerConta("cdocto").ToString()
                    ' ctipo is null when the installment's ntipo_documento has no tipo_documento
                    ' row, because the scalar subquery then returns no value; the cell is left
                    ' empty instead.
                    If Not IsDBNull(readerConta("ctipo")) Then
                        linha(4) = readerConta("ctipo").ToString()
                    Else
                        linha(4) = ""
                    End If


                    Grid1.Rows.Add(linha)

                Loop
                readerConta.Close()
                ' Total of column 2, the installment amounts, which CmdOk_Click later compares
                ' with the document value in Text3.
                Me.Text8.Text = FormatCurrency(somarGrid(Grid1, 2), , , , )
			End If
            readerEntrada.Close()

            ' The return value is ignored here, so a missing supplier is not reported while
            ' loading.
            localizarFornecedor()

            criarLinhasBranco(Grid1, 10)

        Catch excecao As Exception

            mostrarErro(excecao)
            If readerEntrada IsNot Nothing Then
                readerEntrada.Close()
            End If
            If readerConta IsNot Nothing Then
                readerConta.Close()
            End If

        End Try
	End Sub

    ''' <summary>
    ''' Sets header and cell alignment and widths for the five columns (90+101+120+120+167 = 598
    ''' pixels in all), then empties the grid and resets the total to zero. It expects the grid to
    ''' have at least five columns already.
    ''' </summary>
    Private Sub formata_Grid()

        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


        Grid1.Columns(0).Width = 90
        Grid1.Columns(1).Width = 101
        Grid1.Columns(2).Width = 120
        Grid1.Columns(3).Width = 120
        Grid1.Columns(4).Width = 167

        Grid1.Rows.Clear()
        criarLinhasBranco(Grid1, 10)
        Text8.Text = FormatCurrency(0, 2)
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try


            ' Nothing is written unless validacao accepts the form.
            If validacao(Me) Then

                'VERIFICA SE O VALOR DOS VENCIMENTOS BATEM COM O VALOR TOTAL DO DOCUMENTO

                If Me.Text8.Text = Me.Text3.Text Then


                    ' This point is reached only when the formatted total in Text8 equals Text3 as
                    ' text, not as numbers, so both strings must come from the same currency
                    ' formatting. Here an empty first cell in the first row means no installments
                    ' were entered.
                    If Not Grid1.Rows(0).Cells(0).Value.ToString = "" Then
                        ' Each key field goes through codigoSQL, so a non-numeric supplier,
                        ' condition or entry code throws before any statement runs, and the Catch
                        ' block reports it.
                        Dim cFornecedor As String = codigoSQL(Me.Text10.Text)
                        Dim cCondicao As String = codigoSQL(Me.Text5.Text)
                        Dim cEntrada As String = codigoSQL(Me.Text7.Text)

                        ' Permission is checked only for edits; new entries skip it.
                        If Not binclusao Then
                            If Not possuiPermissao("Movimentação", "Alterar contas a pagar") Then
                                Exit Sub
                            End If
                        End If
                        ' All installments of the entry are deleted before the header is written
                        ' and are then inserted again from the grid, so the grid becomes the
                        ' complete set. For a new entry this also removes any rows already stored
                        ' under the reserved code.
                        InstrucaoSQL = "delete from conta_pagar_diverso where nentradacp = " & cEntrada

                        executarSQL(InstrucaoSQL)

                        If binclusao Then

                            ' Insert column order is code, supplier, entry date, history,
                            ' condition, total, a fixed 0, and document number. The total comes
                            ' from Text8, which matches Text3 at this point. Single quotes in free
                            ' text are doubled.
                            Me.InstrucaoSQL = "insert into entradacp values (" & cEntrada & "," & cFornecedor & ", '" & CvDataFB(Text2.Text) & "','" & Replace(Me.Text4.Text, "'", "''") & "'," & cCondicao & "," & CvMoedaFB(Me.Text8.Text) & ",0,'" & Replace(Me.Text1.Text, "'", "''") & "');"

                        Else

                            ' ELSE UPDATE
                            InstrucaoSQL = "update entradacp set nfornecedor = " & cFornecedor & ",ncondicao_pagto = " & cCondicao & ",nvalor = " & CvMoedaFB(Me.Text8.Text) & ",chistorico = '" & Replace(Me.Text4.Text, "'", "''") & "',cnumero_documento = '" & Replace(Me.Text1.Text, "'", "''") & "' " & " where ncodigo = " & cEntrada

                        End If


                        ' The update path does not set ddata_entrada, so editing Text2 on an
                        ' existing entry does not change its stored date.
                        executarSQL(InstrucaoSQL)

                        ' Rows are saved top to bottom up to the first row with an empty first
                        ' cell, so any rows after a gap are not stored.
                        For ni = 0 To Grid1.Rows.Count - 1
                            If Grid1.Rows(ni).Cells(0).Value.ToString = "" Then
                                Exit For
                            End If

                            ' Each installment takes a fresh code from nextId. The amount comes
                            ' from cell 2 and the due date from cell 1. The document type is found
                            ' by matching the description in column 4, so an empty or unknown
                            ' description makes the subquery return no row and the column receives
                            ' null.
                            InstrucaoSQL = "insert into conta_pagar_diverso values(" & nextId("conta_pagar_diverso") & "," & cEntrada & ",'" & Replace(Grid1.Rows(ni).Cells(0).Value.ToString, "'", "''") & "'," & CvMoedaFB(Grid1.Rows(ni).Cells(2).Value.ToString) & ",0,'" & CvDataFB(Grid1.Rows(ni).Cells(1).Value.ToString) & "',0,'" & Replace(Grid1.Rows(ni).Cells(3).Value.ToString, "'", "''") & "',(select ncodigo from tipo_documento where cdescricao = '" & Replace(Grid1.Rows(ni).Cells(4).Value.ToString, "'", "''") & "'))"

                            executarSQL(InstrucaoSQL)

                        Next ni

                        ' A new entry resets the form for the next one; an edit closes the form.
                        If binclusao Then

                            prepararTela()

                        Else

                            Me.Close()

                        End If

                    Else

                        MsgBox("Você deve informar os vencimentos!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Controle de lojas")

                    End If

                Else
                    MsgBox("O valor do parcelamento não confere com o valor do documento!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Controle de lojas")

                End If
			End If

        Catch excecao As Exception

            mostrarErro(excecao)

        End Try
    End Sub

	Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
		Me.Close()
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		chamarBuscaCondicao()
	End Sub

	''' <summary>
	''' Opens the condition lookup modally. After it closes, a nonzero nRetorno is taken as the
	''' chosen code, copied into Text5 and resolved by localizarCondicao, which rebuilds the
	''' installments.
	''' </summary>
	Private Sub chamarBuscaCondicao()
		FrmConsulta.cTipoConsulta = "Condições contas a pagar"
		FrmConsulta.realizarConsulta()
		FrmConsulta.ShowDialog()
		FrmConsulta.Dispose()
        If nRetorno <> 0 Then
            Text5.Text = nRetorno
            localizarCondicao()
        End If

	End Sub

	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        chamarBuscaFornecedor()

	End Sub

	''' <summary>
	''' Opens the supplier lookup modally. A nonzero nRetorno afterwards becomes the supplier code,
	''' and its name is then looked up.
	''' </summary>
	Private Sub chamarBuscaFornecedor()
		FrmConsultaFornecedores.bChamadaDoCadastro = False
		FrmConsultaFornecedores.ShowDialog()
		FrmConsultaFornecedores.Dispose()
        If nRetorno <> 0 Then

            Text10.Text = nRetorno
            localizarFornecedor()
        End If

	End Sub

	''' <summary>
	''' Fills List1 with document type descriptions whose code is above 1, in code order, and
	''' preselects the first. These are the values offered for column 4 and matched back by
	''' description on save.
	''' </summary>
	Private Sub preencheCombo()

        readerTipoDocumento = Nothing
        Try

            InstrucaoSQL = "select * from tipo_documento where ncodigo > 1 order by ncodigo"

            readerTipoDocumento = selecionarSQL(InstrucaoSQL)

            Me.List1.Items.Clear()
            Do While readerTipoDocumento.Read()

                Me.List1.Items.Add(readerTipoDocumento("cdescricao").ToString)

            Loop

            readerTipoDocumento.Close()

            If List1.Items.Count > 0 Then

                Me.List1.SelectedIndex = 0

            End If


        Catch excecao As Exception

            mostrarErro(excecao)
            If readerTipoDocumento IsNot Nothing Then
                readerTipoDocumento.Close()
            End If


        End Try
	End Sub

	Private Sub FrmLancamentoContasPagar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		
		prepararTela()
	End Sub
	
	''' <summary>
	''' Called on Load and after each saved new entry. In inclusion mode it reserves the next
	''' entradacp code and sets default date and value; in edit mode it loads the stored entry.
	''' Focus ends on the supplier code.
	''' </summary>
	Private Sub prepararTela()
		
        Limpa_Text(Me)
        CentralizaForm(Me)

		' Runs before mostra_dados, which fills the grid that this call clears.
		formata_Grid
        preencheCombo()

		If binclusao Then
            Me.Text7.Text = nextId("entradacp")
            Me.Text2.Text = dataAtual()
            Me.Text3.Text = FormatCurrency(0, 2)
		Else
			mostra_dados()
		End If
		Me.ActiveControl = Text10
		Text10.SelectAll()
	End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        analisarCelula()
    End Sub

    ''' <summary>
    ''' Opens an editor over the current cell: Text9 for due date, amount and document, and List1
    ''' for document type. Column 0 is never editable, and rows whose installment cell is empty are
    ''' ignored.
    ''' </summary>
    Private Sub analisarCelula()
        Dim nColuna As Integer
        nColuna = Grid1.CurrentCell.ColumnIndex

        If (nColuna = 1 Or nColuna = 2 Or nColuna = 3) And Not Grid1.CurrentRow.Cells(0).Value.ToString = "" Then

            editarCelula(Grid1, Text9)

        ElseIf nColuna = 4 And Not Grid1.CurrentRow.Cells(0).Value.ToString = "" Then

            editarCelula(Grid1, List1)

        End If

    End Sub

    Private Sub List1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles List1.KeyPress
        ' Enter (character 13) commits the selection; Handled stops the key from being processed
        ' further.
        If Asc(eventArgs.KeyChar) = 13 Then
            eventArgs.Handled = true
            aceitarSelecaoList1()
        End If
    End Sub

    ''' <summary>
    ''' Writes the selected description into whichever cell is current, which analisarCelula opened
    ''' only for column 4.
    ''' </summary>
    Private Sub aceitarSelecaoList1()

        Grid1.CurrentCell.Value = List1.Text
        List1.Visible = False
        Grid1.Focus()
    End Sub
    ''' <summary>
    ''' Leaving the list hides it without writing the selection to the grid.
    ''' </summary>
    Private Sub List1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.Leave
        List1.Visible = False

    End Sub

    Private Sub Text1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text1.KeyDown
        If eventArgs.KeyCode = Keys.F5 Then
            CmdOk.Focus()
        End If
    End Sub

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub Text10_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text10.KeyPress

        tratarTeclas(eventArgs)

    End Sub

    Private Sub Text2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text2.KeyDown
        If eventArgs.KeyCode = Keys.F5 Then
            CmdOk.Focus()
        End If
    End Sub

    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        tratarTeclas(eventArgs)
        ' The second argument selects the handling: 1 here and for due-date cells edited in Text9,
        ' 2 for Text3 and amount cells, and 3 for Text5.
        tratarTextBox(Text2, 1, eventArgs)

    End Sub
    Private Sub Text2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Leave

        trata_saida_foco(Text2, 1)

        ' An empty date falls back to today, so the save never receives a blank entry date.
        If Text2.Text = "" Then
            Text2.Text = dataAtual()
        End If


    End Sub

    Private Sub Text3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text3.KeyDown
        If eventArgs.KeyCode = Keys.F5 Then
            CmdOk.Focus()
        End If
    End Sub

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        tratarTeclas(eventArgs)
        tratarTextBox(Text3, 2, eventArgs)

    End Sub
    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave

        trata_saida_foco(Text3, 2)

        ' An empty value becomes zero in the same currency formatting used for the totals.
        If Text3.Text = "" Then
            Text3.Text = FormatCurrency(0, 2)
        End If

    End Sub

    Private Sub Text4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown
        If eventArgs.KeyCode = Keys.F5 Then
            CmdOk.Focus()
        End If
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub Text5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text5.KeyPress
        tratarTeclas(eventArgs)
        tratarTextBox(Text5, 3, eventArgs)

    End Sub


    Private Sub Text5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.Leave
        trata_saida_foco(Text5, 3)
    End Sub
    ''' <summary>
    ''' Never cancels, so focus can leave with an invalid code. In that case the description is
    ''' cleared and the grid is emptied and refilled through criarLinhasBranco, while Text8 is not
    ''' recomputed.
    ''' </summary>
    Public Sub Text5_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text5.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        If IsNumeric(Text5.Text) Then
            If Not localizarCondicao() Then
                Text6.Text = ""
                Grid1.Rows.Clear()
                criarLinhasBranco(Grid1, 10)
            End If
        Else
            Text6.Text = ""
            Grid1.Rows.Clear()
            criarLinhasBranco(Grid1, 10)
        End If

    End Sub


    ''' <summary>
    ''' Looks up the condition description. On a match it rebuilds the installments from the
    ''' description, the value in Text3 and the date in Text2, then refreshes the total. It returns
    ''' False when no row matches or on any error, including a non-numeric code. Because the split
    ''' uses the current value and date, changing Text3 or Text2 later does not rebuild the grid
    ''' until the condition is resolved again.
    ''' </summary>
    Private Function localizarCondicao() As Boolean
        readerCondicao = Nothing
        Try
            localizarCondicao = False


            InstrucaoSQL = "select cdescricao from condicao_pagto where ncodigo = " & codigoSQL(Text5.Text)

            readerCondicao = selecionarSQL(InstrucaoSQL)

            If readerCondicao.Read Then
                Text6.Text = readerCondicao("cdescricao").ToString

                Grid1.Rows.Clear()
                parcelamentoGrid(Text6.Text, Text3.Text, Text2.Text, Grid1)
                criarLinhasBranco(Grid1, 10)
                Text8.Text = FormatCurrency(somarGrid(Grid1, 2), , , , )

                localizarCondicao = True

            End If
            readerCondicao.Close()

        Catch excecao As Exception

            mostrarErro(excecao)
            If readerCondicao IsNot Nothing Then
                readerCondicao.Close()
            End If
            localizarCondicao = False
        End Try
    End Function

    ''' <summary>
    ''' F12 opens the supplier lookup, F5 moves to OK, and F11 opens supplier registration when
    ''' permitted; registration does not fill Text10.
    ''' </summary>
    Private Sub Text10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text10.KeyDown
        Select Case eventArgs.KeyCode

            Case Keys.F12

                chamarBuscaFornecedor()

            Case Keys.F5
                CmdOk.Focus()

            Case Keys.F11

                If possuiPermissao("Cadastros", "Cadastrar fornecedor") Then

                    FrmCadFornecedores.binclusao = True
                    FrmCadFornecedores.ShowDialog()
                    FrmCadFornecedores.Dispose()

                End If

        End Select
    End Sub

    ''' <summary>
    ''' A numeric code with no supplier row cancels validation, so focus stays on the field. A
    ''' non-numeric entry only clears the name and lets focus move.
    ''' </summary>
    Private Sub Text10_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text10.Validating

        If IsNumeric(Text10.Text) Then

            If Not localizarFornecedor() Then

                msgReg(Text10)
                Text15.Text = ""
                eventArgs.Cancel = True

            End If

        Else

            Text15.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Returns True and shows the supplier's cfantasia in Text15 when the code exists. It returns
    ''' False otherwise, including when codigoSQL throws.
    ''' </summary>
    Private Function localizarFornecedor() As Boolean

        readerFornecedor = Nothing
        Try
            localizarFornecedor = False


            InstrucaoSQL = "select cfantasia from fornecedor where ncodigo = " & codigoSQL(Text10.Text)


            readerFornecedor = selecionarSQL(InstrucaoSQL)

            If readerFornecedor.Read Then

                localizarFornecedor = True

                Text15.Text = readerFornecedor("cfantasia").ToString

            End If

            readerFornecedor.Close()

        Catch excecao As Exception

            mostrarErro(excecao)
            If readerFornecedor IsNot Nothing Then
                readerFornecedor.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' F12 opens the condition lookup, F5 moves to OK, and F11 opens condition registration when
    ''' permitted, without filling Text5.
    ''' </summary>
    Private Sub Text5_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text5.KeyDown
        Select Case eventArgs.KeyCode

            Case Keys.F12

                chamarBuscaCondicao()

            Case Keys.F5
                CmdOk.Focus()

            Case Keys.F11

                If possuiPermissao("Cadastros", "Cadastrar condições de pagamento") Then

                    FrmCadCondicaoPagto.binclusao = True
                    FrmCadCondicaoPagto.ShowDialog()
                    FrmCadCondicaoPagto.Dispose()

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter commits the edit: due-date and amount text is normalized with the same kinds used for
    ''' Text2 and Text3, a non-empty result replaces the cell, the editor hides and the total is
    ''' recomputed. An empty result keeps the old cell value. Other keys are filtered by column, and
    ''' column 3 text passes unfiltered.
    ''' </summary>
    Private Sub Text9_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text9.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        Dim nColuna As Integer
        nColuna = Grid1.CurrentCell.ColumnIndex

        If KeyAscii = 13 Then
            eventArgs.Handled = True
            If nColuna = 2 Then
                trata_saida_foco(Text9, 2)
            ElseIf nColuna = 1 Then
                trata_saida_foco(Text9, 1)
            End If
            If Not Text9.Text = "" Then
                Grid1.CurrentCell.Value = Text9.Text
            End If
            Text9.Visible = False

            Text8.Text = FormatCurrency(somarGrid(Grid1, 2), , , , )
            Grid1.Focus()

        Else

            If nColuna = 2 Then
                tratarTextBox(Text9, 2, eventArgs)
            ElseIf nColuna = 1 Then
                tratarTextBox(Text9, 1, eventArgs)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Hiding on leave drops any uncommitted text without touching the cell.
    ''' </summary>
    Private Sub Text9_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text9.Leave
        Text9.Visible = False

    End Sub

    ''' <summary>
    ''' Enter opens the editor, F5 moves to OK, and Delete clears document (3) and type (4) cells.
    ''' Date and amount cells cannot be cleared this way.
    ''' </summary>
    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        Dim nColuna As Integer
        nColuna = Grid1.CurrentCell.ColumnIndex

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            analisarCelula()

        ElseIf e.KeyCode = Keys.F5 Then

            CmdOk.Focus()

        ElseIf (nColuna = 3 Or nColuna = 4) And e.KeyCode = Keys.Delete Then

            Grid1.CurrentCell.Value = ""

        End If

    End Sub


    Private Sub List1DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.DoubleClick
        aceitarSelecaoList1()
    End Sub

    ''' <summary>
    ''' Makes a code safe to concatenate into SQL by parsing it as Long and printing it with
    ''' invariant culture. For example, " 42 " becomes "42" and "-5" stays "-5", while "4.2" or a
    ''' value beyond the Long range throws, which the callers' Catch blocks report.
    ''' </summary>
    Private Function codigoSQL(ByVal valor As String) As String
        Return Long.Parse(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
