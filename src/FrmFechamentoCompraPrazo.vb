''' <summary>
''' Closes a credit purchase by letting the user adjust its installments and save them as payable
''' entries. On load it fills Grid1 with installments built from values on FrmCompra, lays out the
''' columns, lists the document types in List1 and shows the totals. Double-click or Enter on a
''' filled row opens Text1 over columns 1 to 3 or List1 over column 4. Enter in either editor writes
''' the value back into the cell, and Text6 is summed again. CmdOk takes the purchase number from
''' FrmCompra.Text14, replaces that purchase's conta_pagar_compra rows with one row per filled grid
''' line, commits and closes the form.
''' </summary>
Public Class FrmFechamentoCompraPrazo
    Inherits System.Windows.Forms.Form

    Private instrucaoSQL As String
    ''' <summary>
    ''' Kept at class level so the Catch in preencheCombo can close a reader that failed partway
    ''' through reading.
    ''' </summary>
    Private readerTipo As Common.DbDataReader

    ''' <summary>
    ''' Centers and sizes the five columns, then calls criarLinhasBranco with 8. The zero values put
    ''' in Text4 and Text6 are only placeholders, because the Load handler overwrites both after
    ''' this runs.
    ''' </summary>
    Private Sub formata_Grid()
        Dim i As Integer

        For i = 0 To 4
            Grid1.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        Grid1.Columns(0).Width = 69
        Grid1.Columns(1).Width = 88
        Grid1.Columns(2).Width = 103
        Grid1.Columns(3).Width = 113
        Grid1.Columns(4).Width = 160

        Text4.Text = 0
        Text6.Text = FormatCurrency(0, 2)

        criarLinhasBranco(Grid1, 8)
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As Common.DbConnection = Nothing
        Try
            If validacao(Me) Then
                If MsgBox("Confirma o fechamento desta compra?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                    ' The purchase number is converted with CLng further down. A non-numeric value
                    ' throws there, and the error goes to mostrarErro like any other.
                    nRetorno = FrmCompra.Text14.Text

                    ' Existing entries for this purchase are deleted before the rows are inserted,
                    ' so saving again replaces them instead of adding duplicates. Both run in one
                    ' transaction, so a row that fails leaves the old entries as they were.
                    conexao = getConexao()
                    Dim transacao As Common.DbTransaction = conexao.BeginTransaction()
                    instrucaoSQL = "delete from conta_pagar_compra where ncompra = " & CLng(nRetorno)
                    criarComando(conexao, instrucaoSQL).ExecuteNonQuery()

                    ' A blank first cell marks the end of the installments. For example, with rows
                    ' 0 to 2 filled and row 3 blank, three rows are inserted and nothing after row
                    ' 3 is read.
                    For ni = 0 To Grid1.Rows.Count - 1
                        If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then
                            Exit For
                        End If

                        ' The values are positional, so their order must match the table's
                        ' columns. The key is computed as max plus one inside each statement, so
                        ' each insert in the loop takes the next number. Column 4's description is
                        ' resolved to a tipo_documento code; if no description matches, the
                        ' subquery gives NULL. Quotes are doubled so an apostrophe in a cell
                        ' doesn't end the literal.
                        instrucaoSQL = "insert into conta_pagar_compra values(" _
                        & "(select coalesce(max(ncodigo), 0) + 1 from conta_pagar_compra)," _
                        & CLng(nRetorno) & ",'" _
                        & Replace(Grid1.Rows.Item(ni).Cells(0).Value.ToString, "'", "''") & "','" _
                        & Replace(CvMoedaFB(Grid1.Rows.Item(ni).Cells(2).Value.ToString), "'", "''") & "',0,'" _
                        & Replace(CvDataFB(Grid1.Rows.Item(ni).Cells(1).Value.ToString), "'", "''") & "',0,'','" _
                        & Replace(Grid1.Rows.Item(ni).Cells(3).Value.ToString, "'", "''") & "',(" _
                        & "select ncodigo from tipo_documento where cdescricao = '" _
                        & Replace(Grid1.Rows.Item(ni).Cells(4).Value.ToString, "'", "''") & "'));"

                        criarComando(conexao, instrucaoSQL).ExecuteNonQuery()
                    Next
                    transacao.Commit()

                    ' The form closes only after the commit. After an exception it stays open with
                    ' the grid as it was.
                    Me.Close()
                End If
            End If
        Catch eFechar As Exception
            mostrarErro(eFechar)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmFechamentoCompraPrazo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            CmdOk.Focus()
        End If
    End Sub

    Private Sub preencheCombo()
        readerTipo = Nothing

        Try
            ' Types with code 0 or 1 are excluded, and List1 shows the rest in code order.
            instrucaoSQL = "select * from tipo_documento where ncodigo > 1 order by ncodigo"
            readerTipo = selecionarSQL(instrucaoSQL)

            While readerTipo.Read
                List1.Items.Add(readerTipo("cdescricao"))
            End While

            readerTipo.Close()

        Catch eCombo As Exception
            mostrarErro(eCombo)
            If Not readerTipo Is Nothing Then
                readerTipo.Close()
            End If
        End Try
    End Sub

    Private Sub FrmFechamentoCompraPrazo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)

        ' FrmCompra must still hold these values. The grid is formatted only after
        ' parcelamentoGrid has filled it.
        parcelamentoGrid(FrmCompra.Text9.Text, FrmCompra.Text12.Text, FrmCompra.Text19.Text, Grid1)
        formata_Grid()
        preencheCombo()

        Text8.Text = FormatCurrency(FrmCompra.Text12.Text, 2)
        Text9.Text = "0%"
        ' Text6 shows the somarGrid result over column 2, the column saved as the amount. Text4
        ' counts the filled rows, so 3 filled rows out of 8 shows 3.
        Text6.Text = FormatCurrency(somarGrid(Grid1, 2), -1)
        Text4.Text = Grid1.Rows.Cast(Of DataGridViewRow)().Count(Function(linha) linha.Cells(0).Value.ToString <> "")

    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        analisarCelula()
    End Sub

    Private Sub analisarCelula()
        Dim nColumn As Integer

        nColumn = Grid1.CurrentCell.ColumnIndex
        ' Column 0 and rows with an empty first cell never get an editor.
        If (nColumn = 1 Or nColumn = 2 Or nColumn = 3) And Not Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
            editarCelula(Grid1, Text1)
        ElseIf nColumn = 4 And Not Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
            editarCelula(Grid1, List1)
        End If
    End Sub

    Private Sub List1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles List1.KeyPress
        If Asc(eventArgs.KeyChar) = 13 Then
            eventArgs.Handled = True
            aceitarSelecaoList1()
        End If
    End Sub

    Private Sub aceitarSelecaoList1()
        ' Writes whatever item List1 currently shows into the current cell.
        Grid1.CurrentRow.Cells(Grid1.CurrentCell.ColumnIndex).Value = List1.Text
        List1.Visible = False
        Grid1.Focus()
    End Sub

    Private Sub List1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.Leave
        ' Leaving the list hides it without writing to the cell, which discards the choice.
        List1.Visible = False
    End Sub

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim nColumn As Integer

        nColumn = Grid1.CurrentCell.ColumnIndex
        ' On Enter, columns 1 and 2 get their own formatting before the write, and column 3 gets
        ' none. An empty editor leaves the cell's old value in place.
        If Asc(eventArgs.KeyChar) = 13 Then
            eventArgs.Handled = True
            If nColumn = 2 Then
                trata_saida_foco(Text1, 2)
            ElseIf nColumn = 1 Then
                Call trata_saida_foco(Text1, 1)
            End If
            If Not Text1.Text = "" Then
                Grid1.CurrentRow.Cells(Grid1.CurrentCell.ColumnIndex).Value = Text1.Text
            End If
            Text1.Visible = False
            Text6.Text = FormatCurrency(somarGrid(Grid1, 2), -1)
            Grid1.Focus()
        Else
            ' Keys other than Enter are filtered by column mode; column 3 takes any character.
            If nColumn = 2 Then
                tratarTextBox(Text1, 2, eventArgs)
            ElseIf nColumn = 1 Then
                tratarTextBox(Text1, 1, eventArgs)
            End If
        End If
    End Sub

    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        Text1.Visible = False
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        Dim nColumn As Integer

        nColumn = Grid1.CurrentCell.ColumnIndex
        ' Delete clears only columns 3 and 4, so dates and amounts can't be blanked from the grid.
        ' Enter is marked handled here, while Grid1KeyPress answers the same key by opening the
        ' editor.
        If e.KeyCode = Keys.Delete And (nColumn = 3 Or nColumn = 4) Then
            Grid1.CurrentRow.Cells(nColumn).Value = ""
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub Grid1KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grid1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            analisarCelula()
        End If
    End Sub

End Class
