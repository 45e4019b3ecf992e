' Handles the return of items from a consignment ("prova"): a consignment code typed in Text14 or
' picked in FrmSelecionaProva is loaded into the header fields, and its items are loaded into
' Grid1 with one status each, either returned (a date), "Vendido" or "Aguardando". The user marks
' rows "Sim" in column 1 and then returns them, reverses their return, or turns them into a sale;
' scanning a piece into Text1 returns that one piece at once. localizarProva sets nvenda and calls
' dados_da_grid, which rebuilds the rows and calls total_grid. Every action that changes item rows
' follows the same order: first dados_da_grid, then finalizada_consignacao, which recomputes the
' finished flag. The readers and instrucaoSQL are form fields shared by all of these methods.
Imports VB = Microsoft.VisualBasic
Imports System.Data.Common
Partial Public Class FrmDevolucaoConsignacao
	''' <summary>
	''' Sale code of the loaded consignment, kept as text; "0" means no sale, and the Label17
	''' handlers test it before they underline or open anything. It is set by localizarProva and
	''' reset by limparProva.
	''' </summary>
	Dim nvenda As String
    ''' <summary>
    ''' Text placed directly into the nfuncionario assignment of the return updates: either the
    ''' current user's code or the literal word null, which writes SQL NULL. prepararTela chooses
    ''' which one.
    ''' </summary>
    Dim codigoFuncionarioDevolucao As String
    ''' <summary>
    ''' The readers are fields so that each Catch block can close whichever one was left open when
    ''' an error occurred.
    ''' </summary>
    Dim reader As DbDataReader
    Dim readerProva As DbDataReader
    Dim readerFuncionario As DbDataReader
    Dim readerVenda As DbDataReader
    Dim readerNotaFiscal As DbDataReader
    Dim instrucaoSQL As String
    ''' <summary>
    ''' Copied from FrmVendas after its dialog closes; it decides whether the generated sale is
    ''' linked to the consignment and printed.
    ''' </summary>
    Dim concluiuVenda As Boolean

    ''' <summary>
    ''' Parses Text14 as a Long and renders it with the invariant culture, so only a plain integer
    ''' is placed into statements, e.g. " 0042 " becomes "42". Non-numeric text throws
    ''' FormatException, which each caller's Catch block reports.
    ''' </summary>
    Private Function codigoProva() As String
        Return Long.Parse(Text14.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Sets prova.nfinalizada to 1 when none of the consignment's items still has ndevolvido = 0,
    ''' and to 0 otherwise, and mirrors the result in Check1. Changing Check1 while the form is
    ''' visible also fires Check1_CheckStateChanged, which writes the same value again.
    ''' </summary>
    Private Sub finalizada_consignacao()
        readerProva = Nothing
        Try
            instrucaoSQL = "select count(*) from item_da_prova where nprova = " + codigoProva() + " and ndevolvido = 0"
            readerProva = selecionarSQL(instrucaoSQL)
            readerProva.Read()

            ' The count is read through the column name "count", which depends on the database
            ' naming the unaliased aggregate that way.
            ni = CInt(readerProva("count"))
            readerProva.Close()

            If ni = 0 Then
                instrucaoSQL = "update prova set nfinalizada = 1 where ncodigo = " + codigoProva()
                executarSQL(instrucaoSQL)

                Check1.Checked = True
            Else
                instrucaoSQL = "update prova set nfinalizada = 0 where ncodigo = " + codigoProva()
                executarSQL(instrucaoSQL)

                Check1.Checked = False
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerProva Is Nothing Then
                readerProva.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Clears Grid1, then sets header and cell alignment and widths for its 11 designer columns. As
    ''' filled by dados_da_grid, they are: 0 item code, 1 mark, 2 reference, 3 identification, 4
    ''' description, 5 status, 6 quantity, 7 unit price, 8 total, 9 piece code, 10 returning
    ''' employee.
    ''' </summary>
    Private Sub formata_Grid()
        Grid1.Rows.Clear()

        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid1.Columns(0).Width = Grid1.Columns(0).MinimumWidth
        Grid1.Columns(1).Width = 35
        Grid1.Columns(2).Width = 68
        Grid1.Columns(3).Width = 114
        Grid1.Columns(4).Width = 232
        Grid1.Columns(5).Width = 89
        Grid1.Columns(6).Width = Grid1.Columns(6).MinimumWidth
        Grid1.Columns(7).Width = Grid1.Columns(7).MinimumWidth
        Grid1.Columns(8).Width = 104
        Grid1.Columns(9).Width = Grid1.Columns(9).MinimumWidth
        Grid1.Columns(10).Width = 134

        ' Pads the grid with blank rows. Every row loop in this form stops at the first row whose
        ' column 0 is empty, so these padding rows mark the end of the data.
        criarLinhasBranco(Grid1, 12)
    End Sub
    ''' <summary>
    ''' Recomputes the summary fields from the filled rows: Text12 holds the value of all items,
    ''' Label20 the total quantity, Label22 the count of marked rows, Text4 the value of the marked
    ''' rows, and Label19, Label18 and Label15 the quantity returned, sold and waiting. Example: a
    ''' returned row with quantity 1 and total 10, plus a marked waiting row with quantity 2 and
    ''' total 30, gives Text12 40, Label20 3, Label19 1, Label15 2, Label22 1 and Text4 30.
    ''' </summary>
    Private Sub total_grid()

        Text12.Text = 0
        Label20.Text = 0
        Label19.Text = 0
        Label18.Text = 0
        Label15.Text = 0
        Label22.Text = 0
        Text4.Text = FormatCurrency(0)

        For ni = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                Exit For
            End If

            ' The running sums are kept as text in the controls themselves and parsed back with
            ' CDbl on each pass; they are formatted as currency only after the loop.
            Text12.Text = CDbl(Text12.Text) + CDbl(Grid1.Rows.Item(ni).Cells(8).Value)
            Label20.Text = CDbl(Label20.Text) + CDbl(Grid1.Rows.Item(ni).Cells(6).Value)
            If Grid1.Rows.Item(ni).Cells(1).Value.ToString = "Sim" Then
                Label22.Text = Val(Label22.Text) + 1
                Text4.Text = CDbl(Text4.Text) + CDbl(Grid1.Rows.Item(ni).Cells(8).Value)
            End If

            ' A date in the status column means the item was returned, because dados_da_grid
            ' writes a date there only when ndevolvido is 1.
            If IsDate(Grid1.Rows.Item(ni).Cells(5).Value) Then
                Label19.Text = Val(Label19.Text) + Val(Grid1.Rows.Item(ni).Cells(6).Value)
            Else
                If Grid1.Rows.Item(ni).Cells(5).Value.ToString = "Vendido" Then
                    Label18.Text = Val(Label18.Text) + Val(Grid1.Rows.Item(ni).Cells(6).Value)
                Else
                    If Grid1.Rows.Item(ni).Cells(5).Value.ToString = "Aguardando" Then
                        Label15.Text = Val(Label15.Text) + Val(Grid1.Rows.Item(ni).Cells(6).Value)
                    End If
                End If
            End If
        Next
        Text12.Text = FormatCurrency(Text12.Text)
        Text4.Text = FormatCurrency(Text4.Text)
        
    End Sub
    ''' <summary>
    ''' Reloads the items of the loaded consignment, joined to piece, product, brand and subgroup
    ''' and ordered by item code. Every row starts unmarked ("Não"), so any marks are lost on
    ''' reload. It then pads the grid, puts the cursor back on the row that was current before the
    ''' reload, and recomputes the totals.
    ''' </summary>
    Private Sub dados_da_grid()
        readerProva = Nothing
        readerFuncionario = Nothing
        Try
            ' Indices 0 to 10 are filled, one for each grid column.
            Dim valores(11) As String
            Dim indexAtual As Integer

            indexAtual = 0

            If Not Grid1.CurrentRow Is Nothing Then
                indexAtual = Grid1.CurrentRow.Index
            End If

            Grid1.Rows.Clear()

            instrucaoSQL = "select item_da_prova.nfuncionario,creferencia,cidentificacao,ctamanho,ddata_devolucao,ndevolvido,peca.ncodigo as codpeca,peca.ccor,item_da_prova.ncodigo,subgrupo.cdescricao as descsub,produto.cmodelo,marca.cnome,cmodelo,item_da_prova.nqtde,item_da_prova.nunitario,item_da_prova.ntotal from prova,item_da_prova,peca,produto,marca,subgrupo where prova.ncodigo = item_da_prova.nprova and item_da_prova.npeca =peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and prova.ncodigo = " + codigoProva() + " order by item_da_prova.ncodigo"
            readerProva = selecionarSQL(instrucaoSQL)

            While readerProva.Read()

                ' "nCodigo" resolves to item_da_prova.ncodigo, because the piece's ncodigo is
                ' aliased as codpeca in the select list.
                valores(0) = readerProva("nCodigo").ToString
                valores(1) = "Não"
                valores(2) = readerProva("creferencia").ToString
                valores(3) = readerProva("cidentificacao").ToString
                valores(4) = readerProva("descsub").ToString + " / " + readerProva("cnome").ToString + " / " + readerProva("cmodelo").ToString + " / " + readerProva("ccor").ToString + " / " + readerProva("ctamanho").ToString

                ' The ndevolvido codes map as follows: 1 gives the return date, 2 gives "Vendido",
                ' and any other value gives "Aguardando". total_grid and the button handlers
                ' compare against these exact strings.
                If CInt(readerProva("ndevolvido")) = 1 Then
                    valores(5) = formatarData(readerProva("ddata_devolucao").ToString)
                Else
                    If CInt(readerProva("ndevolvido")) = 2 Then
                        valores(5) = "Vendido"
                    Else
                        valores(5) = "Aguardando"
                    End If
                End If

                valores(6) = readerProva("nqtde").ToString
                valores(7) = FormatCurrency(readerProva("nunitario"))
                valores(8) = FormatCurrency(readerProva("ntotal"))
                valores(9) = readerProva("codPeca").ToString

                ' The employee's name is looked up with a second query for each returned row,
                ' while readerProva is still open; a NULL employee leaves the column empty.
                If Not IsDBNull(readerProva("nfuncionario")) Then
                    instrucaoSQL = "select cnome from funcionario where ncodigo = " + readerProva("nfuncionario").ToString
                    readerFuncionario = selecionarSQL(instrucaoSQL)
                    readerFuncionario.Read()
                    valores(10) = readerFuncionario("cnome").ToString
                    readerFuncionario.Close()
                Else
                    valores(10) = ""
                End If

                Grid1.Rows.Add(valores)
            End While

            readerProva.Close()

            criarLinhasBranco(Grid1, 12)
            selecionarLinhaGrid(Grid1, indexAtual, 1)

            total_grid()
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerProva Is Nothing Then
                readerProva.Close()
            End If
            If Not readerFuncionario Is Nothing Then
                readerFuncionario.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Writes the check state (0 when unchecked, 1 when checked) to prova.nfinalizada. The
    ''' Me.Visible test skips writes made while the form is being prepared, and the Text14 test
    ''' skips them when no consignment code is entered.
    ''' </summary>
    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        Try
            If Me.Visible Then
                If Text14.Text <> "" Then
                    instrucaoSQL = "update prova set nfinalizada = " + CStr(Check1.CheckState) + " where ncodigo = " + codigoProva()
                    executarSQL(instrucaoSQL)
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub
    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Me.Close()
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarBuscaProva()
    End Sub
    ''' <summary>
    ''' Opens the selection dialog modally. A nonzero nRetorno is the chosen consignment code, which
    ''' is loaded before focus moves to the piece input Text1.
    ''' </summary>
    Private Sub chamarBuscaProva()
        FrmSelecionaProva.ShowDialog()
        FrmSelecionaProva.Dispose()
        If nRetorno <> 0 Then
            Text14.Text = nRetorno
            localizarProva()
            Text1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' F5 resets the whole screen and returns focus to the consignment code field.
    ''' </summary>
    Private Sub FrmDevolucaoConsignacao_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            prepararTela()
            Text14.Focus()
        End If
    End Sub
    Public Sub FrmDevolucaoConsignacao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        prepararTela()
    End Sub
    ''' <summary>
    ''' Resets the screen to its empty state: centered form, cleared text fields, an empty padded
    ''' grid, zero totals and Check1 unchecked. It also fixes which employee code the return updates
    ''' will record, based on config.identificarFuncionarioDevolucaoCondicional.
    ''' </summary>
    Private Sub prepararTela()
        CentralizaForm(Me)
        Limpa_Text(Me)

        formata_Grid()

        Check1.Checked = False
        Label17.Text = ""
        total_grid()

        If config.identificarFuncionarioDevolucaoCondicional Then
            codigoFuncionarioDevolucao = user.nCodigo
        Else
            codigoFuncionarioDevolucao = "null"
        End If
    End Sub
    ''' <summary>
    ''' The label is underlined only when a sale exists, hinting that clicking it opens that sale.
    ''' </summary>
    Private Sub Label17MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label17.MouseEnter
        If nvenda <> "0" Then
            Label17.Font = New Font(Label17.Font, FontStyle.Underline)
        End If
    End Sub
    Private Sub Label17MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label17.MouseLeave
        Label17.Font = New Font(Label17.Font, FontStyle.Regular)
    End Sub
    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        tratarSelecaoGrid()
    End Sub
    ''' <summary>
    ''' Toggles the current row's mark between "Não" and "Sim" and refreshes the totals. Padding
    ''' rows hold neither value, so they are left unchanged.
    ''' </summary>
    Private Sub tratarSelecaoGrid()
        If Grid1.CurrentRow.Cells(1).Value.ToString = "Não" Then
            Grid1.CurrentRow.Cells(1).Value = "Sim"
            total_grid()
        Else
            If Grid1.CurrentRow.Cells(1).Value.ToString = "Sim" Then
                Grid1.CurrentRow.Cells(1).Value = "Não"
                total_grid()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the consignment's sale for editing (binclusao = False) only after a count confirms
    ''' that the sale row still exists. This form is closed before the sale dialog is shown.
    ''' </summary>
    Private Sub Label17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label17.Click
        readerVenda = Nothing
        Try
            If nvenda <> "0" Then
                instrucaoSQL = "select count(*) from venda where ncodigo = " + nvenda
                readerVenda = selecionarSQL(instrucaoSQL)
                readerVenda.Read()

                ni = CInt(readerVenda("Count"))

                readerVenda.Close()

                If ni > 0 Then
                    Me.Close()

                    FrmVendas.binclusao = False
                    FrmVendas.ncodigo_da_venda = nvenda
                    FrmVendas.ShowDialog()
                    FrmVendas.Dispose()
                Else
                    MsgBox("Não foi possivel carregar essa venda!", MsgBoxStyle.Information, "Controle de lojas")
                End If

            End If
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerVenda Is Nothing Then
                readerVenda.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' When Enter is pressed in the piece field, localizarPecaDevolucaoCondicional receives the
    ''' scanned text and the consignment code. It returns an item code, the word "cancelada", or an
    ''' empty string when the piece is not found. An item code is marked as returned today by the
    ''' configured employee, after which the grid and the finished flag are refreshed; an empty
    ''' result is reported through msgReg.
    ''' </summary>
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Try

            ' Keys.Return is 13, the character code the Enter key produces in KeyPress.
            If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Return Then
                eventArgs.Handled = True

                If validacao(Me) Then
                    If Text1.Text <> "" Then
                        cRetorno = localizarPecaDevolucaoCondicional(Text1.Text, Text14.Text)

                        If cRetorno <> "cancelada" And cRetorno <> "" Then
                            instrucaoSQL = "update item_da_prova set ddata_devolucao = '" + CvDataFB(dataAtual) + "',ndevolvido = 1,nfuncionario = " + codigoFuncionarioDevolucao + " where ncodigo = " + cRetorno
                            executarSQL(instrucaoSQL)

                            dados_da_grid()
                            finalizada_consignacao()
                        Else
                            If cRetorno = "" Then
                                msgReg(Text1)
                            End If
                        End If

                        ' The field is cleared and refocused whatever the outcome, ready for the
                        ' next scan.
                        Text1.Focus()
                        Text1.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub
    Private Sub Text14_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text14.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F12 Then
            chamarBuscaProva()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to Text1, which raises Text14's Validating event and so loads the
    ''' consignment. Every other key is passed to tratarTextBox.
    ''' </summary>
    Private Sub Text14_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text14.KeyPress
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Return Then
            eventArgs.Handled = True
            Text1.Focus()
        Else
            tratarTextBox(Text14, 3, eventArgs)
        End If
    End Sub
    Private Sub Text14_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text14.Leave
        trata_saida_foco(Text14, 3)
    End Sub
    ''' <summary>
    ''' Loads the consignment when the text is numeric and clears the screen when loading fails or
    ''' the text is not numeric. The event is never cancelled, so focus always leaves the field.
    ''' </summary>
    Public Sub Text14_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text14.Validating
        If IsNumeric(Text14.Text) Then
            If Not localizarProva() Then
                limparProva()
            End If
        Else
            limparProva()
        End If
    End Sub
    ''' <summary>
    ''' Returns the screen to having no consignment loaded; resetting nvenda to "0" disables the
    ''' Label17 link.
    ''' </summary>
    Private Sub limparProva()
        nvenda = "0"
        Label17.Text = ""
        Grid1.Rows.Clear()
        criarLinhasBranco(Grid1, 12)
        Limpa_Text(Me)
        total_grid()
    End Sub
    ''' <summary>
    ''' Fills the header from the consignment together with its customer, authorized person,
    ''' employee and payment condition. These are inner joins, so a consignment missing any of these
    ''' rows is treated as not found. It returns True only when a row was read, and False on any
    ''' error.
    ''' </summary>
    Public Function localizarProva() As Boolean
        reader = Nothing

        Try
            localizarProva = False
            instrucaoSQL = "select prova.ncliente,nvenda,nfinalizada,condicao_pagto.cdescricao,cliente.cfantasia as cliente,autorizado.cnome as autorizado,prova.cconferente as conferente,funcionario.cnome as funcionario,ddata,dvencimento  from cliente,autorizado,funcionario,condicao_pagto,prova where condicao_pagto.ncodigo = prova.ncondicao_pagto and cliente.ncodigo = prova.ncliente and autorizado.ncodigo = prova.nautorizado and funcionario.ncodigo = prova.nfuncionario and prova.ncodigo = " + codigoProva()
            reader = selecionarSQL(instrucaoSQL)

            If reader.Read() Then

                localizarProva = True

                Text8.Text = reader("cliente").ToString
                Text5.Text = reader("ncliente").ToString

                Text2.Text = reader("funcionario").ToString
                Text3.Text = formatarData(reader("dvencimento").ToString)

                If CInt(reader("nfinalizada")) = 1 Then
                    Check1.Checked = True
                Else
                    Check1.Checked = False
                End If

                ' An nvenda of 0 means no sale has been generated from this consignment yet.
                If CInt(reader("nvenda")) = 0 Then
                    Label17.Text = "Sem movimento de venda"
                Else
                    Label17.Text = "Venda n.º " + reader("nvenda").ToString
                End If

                nvenda = reader("nvenda").ToString

                dados_da_grid()
            End If
            reader.Close()

        Catch ex As Exception
            mostrarErro(ex)
            If Not reader Is Nothing Then
                reader.Close()
            End If
            localizarProva = False
        End Try
    End Function
    ''' <summary>
    ''' Returns every marked row still "Aguardando", stamping today's date and the configured
    ''' employee. Marked rows that are already returned or sold are skipped. The handler exits at
    ''' once when the current row is a padding row, then requires the permission and a confirmation.
    ''' </summary>
    Private Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Try
            If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
                Exit Sub
            End If

            If possuiPermissao("Movimentação", "Devolver condicional") Then

                If MsgBox("Confirma esta devolução ?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then

                    For ni = 0 To Grid1.Rows.Count - 1
                        If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                            Exit For
                        End If

                        If Grid1.Rows.Item(ni).Cells(1).Value.ToString = "Sim" And Grid1.Rows.Item(ni).Cells(5).Value.ToString = "Aguardando" Then
                            instrucaoSQL = "update item_da_prova set ddata_devolucao = '" + CvDataFB(dataAtual) + "',ndevolvido = 1, nfuncionario = " + codigoFuncionarioDevolucao + " where ncodigo = " + Grid1.Rows.Item(ni).Cells(0).Value.ToString
                            executarSQL(instrucaoSQL)
                        End If
                    Next

                    dados_da_grid()
                    finalizada_consignacao()
                End If

            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reverses the return of marked rows whose status is a date, setting them back to waiting and
    ''' clearing the date and employee. Sold rows are left unchanged.
    ''' </summary>
    Private Sub Button2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        Try
            If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
                Exit Sub
            End If

            If possuiPermissao("Movimentação", "Devolver condicional") Then

                If MsgBox("Confirma o estorno desta peça?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then

                    For ni = 0 To Grid1.Rows.Count - 1
                        If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                            Exit For
                        End If

                        If Grid1.Rows.Item(ni).Cells(1).Value.ToString = "Sim" And IsDate(Grid1.Rows.Item(ni).Cells(5).Value) Then
                            instrucaoSQL = "update item_da_prova set ddata_devolucao = null,ndevolvido = 0,nfuncionario = null where ncodigo = " + Grid1.Rows.Item(ni).Cells(0).Value.ToString
                            executarSQL(instrucaoSQL)
                        End If
                    Next

                    dados_da_grid()
                    finalizada_consignacao()
                End If
            End If

        Catch ex As Exception
            mostrarErro(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds a sale from the marked "Aguardando" rows, but only while the consignment is not
    ''' finished. It inserts the sale header, then one sale item per row, each linked back to its
    ''' consignment item, and opens FrmVendas in inclusion mode. If that sale is concluded, the
    ''' consignment and its sold items are linked to it and the print dialog follows; in every case
    ''' the finished flag is recomputed and this form closes.
    ''' </summary>
    Private Sub Button3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        readerFuncionario = Nothing
        Dim reader As DbDataReader = Nothing
        Try

            If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
                Exit Sub
            End If

            If validacao(Me) Then
                If Not Check1.Checked Then
                    If MsgBox("Deseja gerar a venda?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then

                        Dim algumaPecaSelecionada As Boolean
                        Dim cFuncionario As String
                        Dim totalVenda As String
                        Dim cObservacao As String
                        Dim ncodigo As String

                        algumaPecaSelecionada = False
                        ' totalVenda is a running sum held as text. For example, marked waiting
                        ' rows with totals 25 and 15 give 40, which CvMoedaFB then converts for
                        ' the insert.
                        totalVenda = 0

                        For ni = 0 To Grid1.Rows.Count - 1
                            If Grid1.Rows.Item(ni).Cells(5).Value.ToString = "Aguardando" And Grid1.Rows.Item(ni).Cells(1).Value.ToString = "Sim" Then
                                algumaPecaSelecionada = True
                                totalVenda = CDbl(totalVenda) + CDbl(Grid1.Rows.Item(ni).Cells(8).Value)

                                ' Any selected row with a total of zero or less aborts before
                                ' anything is written.
                                If CDbl(Grid1.Rows.Item(ni).Cells(8).Value) <= 0 Then
                                    MsgBox("Essa venda não pode ser gerada porque existem peças com o valor zerado!", MsgBoxStyle.Information, "Controle de lojas")
                                    Exit Sub
                                End If
                            End If
                        Next

                        If algumaPecaSelecionada Then

                            cObservacao = ""
                            totalVenda = CvMoedaFB(totalVenda)

                            ' This single new sale code is shared by the header insert, every item
                            ' insert and the later link on prova.
                            ncodigo = nextId("venda")
                            ' Customer, payment condition and authorized person are copied from
                            ' the consignment, and the document number is the customer's ccnpj,
                            ' through a join on prova.ncliente.
                            instrucaoSQL = "insert into venda select " + ncodigo + ", prova.ncliente, prova.ncondicao_pagto, prova.nautorizado, '" + CvDataFB(dataAtual) + "', '" + CStr(TimeOfDay) + "', 0, '', 'V', '" + cObservacao + "', " + totalVenda + ", " + config.codigoCfop + ", 0, 0, 0, " + CStr(user.nCodigo) + ",cliente.ccnpj, null, null from prova, cliente where prova.ncodigo = " + codigoProva() + " and prova.ncliente = cliente.ncodigo"
                            executarSQL(instrucaoSQL)

                            instrucaoSQL = "select nfuncionario from prova where ncodigo = " + codigoProva()
                            readerFuncionario = selecionarSQL(instrucaoSQL)
                            readerFuncionario.Read()
                            cFuncionario = readerFuncionario("nFuncionario").ToString
                            readerFuncionario.Close()

                            For ni = 0 To Grid1.Rows.Count - 1
                                If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                                    Exit For
                                End If

                                If Grid1.Rows.Item(ni).Cells(1).Value.ToString = "Sim" And Grid1.Rows.Item(ni).Cells(5).Value.ToString = "Aguardando" Then
                                    ' Each sale item copies the piece, quantity and prices of its
                                    ' consignment item and stores that item's code in
                                    ' nitem_da_prova; the salesperson is the consignment's
                                    ' employee read just above.
                                    instrucaoSQL = "insert into item_da_venda select " + nextId("item_da_venda") + "," + ncodigo + ",npeca,nqtde,nunitario,ntotal,0," + cFuncionario + " ,item_da_prova.ncodigo,'N',0,0,0 from item_da_prova where ncodigo = " + Grid1.Rows.Item(ni).Cells(0).Value.ToString
                                    executarSQL(instrucaoSQL)
                                End If
                            Next

                            FrmVendas.binclusao = True
                            FrmVendas.ncodigo_da_venda = ncodigo
                            FrmVendas.ShowDialog()
                            concluiuVenda = FrmVendas.concluiuVenda
                            FrmVendas.Dispose()

                            If concluiuVenda Then
                                instrucaoSQL = "update prova set nvenda = " + ncodigo + " where ncodigo = " + codigoProva()
                                executarSQL(instrucaoSQL)

                                ' The items to mark are read back from the sale, not from the
                                ' grid, so the ndevolvido = 2 marking covers the sale's items as
                                ' they stand after FrmVendas closed.
                                instrucaoSQL = "select nitem_da_prova from item_da_venda where nvenda = " + ncodigo + " and nitem_da_prova is not null"
                                reader = selecionarSQL(instrucaoSQL)

                                While reader.Read()
                                    instrucaoSQL = "update item_da_prova set ndevolvido = 2 where ncodigo = " + reader("nitem_da_prova").ToString
                                    executarSQL(instrucaoSQL)
                                End While
                                reader.Close()
                                alimentarTabelaSituacaoConta(ncodigo)
                            End If

                            ' Runs whether or not the sale was concluded, so the finished flag
                            ' reflects the items that are still waiting.
                            finalizada_consignacao()

                            If concluiuVenda Then
                                FrmImpressosVenda.codigoDaVenda = ncodigo
                                FrmImpressosVenda.ShowDialog()
                                FrmImpressosVenda.Dispose()
                            End If

                            Me.Close()
                        Else
                            MsgBox("Não é possivel gerar vendar com essas peças!", MsgBoxStyle.Information, "Controle de lojas")
                        End If
                    End If
                Else
                    MsgBox("A condicional já foi concluída e por isso não pode ser alterada!", MsgBoxStyle.Information, "Controle de lojas")
                End If

            End If
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerFuncionario Is Nothing Then
                readerFuncionario.Close()
            End If
            If Not reader Is Nothing Then
                reader.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Space toggles the current row's mark, like a double click. Enter is marked handled so the
    ''' grid does not move to the next row.
    ''' </summary>
    Private Sub Grid1KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Space Then
            tratarSelecaoGrid()
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
End Class
