' Customer registration screen logic. prepararTela clears the fields, formats the reference,
' authorized-person and child grids, and applies configured defaults. In inclusion mode it inserts
' a placeholder customer row at once to reserve its code; otherwise it loads the existing record
' through mostra_dados. The shared reader field readerCliente is reset at the start so the error
' path can tell whether a reader was opened. Numeric fields pass their keystrokes and focus loss
' to common helpers with a mode number, and the grid toolbars open child dialogs keyed by the
' customer code in Text11.
Imports Npgsql
Imports Microsoft.VisualBasic.FileIO

Partial Public Class FrmCadClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has to run before the user edits anything, because in inclusion mode it is what creates the
    ''' row and the code that the child dialogs and grids work from.
    ''' </summary>
    Private Sub prepararTela()

        ' Cleared first so that the Catch block only closes a reader that selecionarSQL actually
        ' returned during this call.
        readerCliente = Nothing

        Try
            CentralizaForm(Me)
            Limpa_Text(Me)
            formataGridReferencia()
            formataGridAutorizado()
            formatagridCrianca()
            preenche_status()

            ' The "*" tag on Text8 is set only when the configuration requires a CPF; in the other
            ' case Label40 is hidden instead.
            If config.exigirCPF = True Then
                Text8.Tag = "*"
            Else
                Label40.Visible = False
            End If

            ' Credit limit and interest rate start from configured defaults: the limit is shown as
            ' currency with two decimals and the rate as stored.
            Text19.Text = FormatCurrency(config.nlimite_credito_cliente, 2)
            Text30.Text = config.percentual_juros

            ' Resets the tab and combos to their first entries; index 0 of Combo1 is the one
            ' Text8_Leave treats as a CPF.
            SSTab1.SelectedIndex = 0
            Combo1.SelectedIndex = 0
            Combo2.SelectedIndex = 0
            Me.Combo4.SelectedIndex = 0

            Me.Text25.Text = FormatCurrency(0, 2)
            Me.Text28.Text = FormatCurrency(0, 2)
            Me.Text39.Text = dataAtual()

            Me.Check1.CheckState = CheckState.Checked
            Me.Check2.CheckState = CheckState.Checked

            ' The placeholder row takes max(ncodigo)+1, city 1, today's date, situation 'T' and a
            ' zero balance. Example: if the highest code is 41, the row gets 42 and Text11 shows
            ' 42. On an empty table max() is NULL, so the returned value is DBNull and Text11 is
            ' set to "1".
            If binclusao = True Then

                instrucaoSQL = "insert into cliente (ncodigo,ncidade,ddata_cadastro,csituacao_registro,nsaldo_credor) values " _
               & "((select max(ncodigo) + 1  from cliente),1,'" + CvDataFB(Today) + "','T',0) returning ncodigo as max;"

                ' The insert returns the code it took, under the field name read below, so a row
                ' another station inserts at the same time is not read back instead.
                readerCliente = selecionarSQL(instrucaoSQL)
                ' Read moves onto the single row returned by the insert; the field cannot be
                ' indexed before this.
                readerCliente.Read()

                If Not IsDBNull(readerCliente("max")) Then
                    Text11.Text = readerCliente("max").ToString
                Else
                    Text11.Text = "1"
                End If

                ' The reader is closed once the code is taken. Text3 is then set to 1, matching
                ' the ncidade written by the insert, and localizarCidade looks that city up.
                readerCliente.Close()
                Combo1.SelectedIndex = 0
                Text3.Text = "1"
                localizarCidade()
            Else
                mostra_dados()
            End If

            ' Focus goes to Text1 with its text selected, so typing replaces it.
            Me.ActiveControl = Text1
            Text1.SelectAll()

        Catch ex As Exception
            mostrarErro(ex)
            If readerCliente IsNot Nothing Then readerCliente.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every close, whatever triggered it, so cancelarInclusao is called in edit mode as
    ''' well as in inclusion mode.
    ''' </summary>
    Private Sub FrmCadClientes_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        cancelarInclusao()
    End Sub

#Region "impressão da autorização"

    ''' <summary>
    ''' The image and the label both start the same authorization printout.
    ''' </summary>
    Private Sub Image5_Click(sender As System.Object, e As System.EventArgs) Handles Image5.Click
        imprimirAutorizacao()
    End Sub

    Private Sub Label37_Click(sender As System.Object, e As System.EventArgs) Handles Label37.Click
        imprimirAutorizacao()
    End Sub

#End Region

    ''' <summary>
    ''' Each numeric field sends its keystrokes to tratarTextBox and its focus loss to
    ''' trata_saida_foco with a mode number. Text3 and Text15 use 3, Text16 and Text18 use 1, and
    ''' the currency fields Text19 and Text25 use 2.
    ''' </summary>
    Private Sub Text15_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text15.KeyPress
        tratarTextBox(Text15, 3, e)
    End Sub

    Private Sub Text15_Leave(sender As System.Object, e As System.EventArgs) Handles Text15.Leave
        trata_saida_foco(Text15, 3)
    End Sub

    Private Sub Text16_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text16.KeyPress
        tratarTextBox(Text16, 1, e)
    End Sub

    Private Sub Text16_Leave(sender As System.Object, e As System.EventArgs) Handles Text16.Leave
        trata_saida_foco(Text16, 1)
    End Sub

    Private Sub Text18_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text18.KeyPress
        tratarTextBox(Text18, 1, e)
    End Sub

    Private Sub Text18_Leave(sender As System.Object, e As System.EventArgs) Handles Text18.Leave
        trata_saida_foco(Text18, 1)
    End Sub

    Private Sub Text19_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text19.KeyPress
        tratarTextBox(Text19, 2, e)
    End Sub

    Private Sub Text19_Leave(sender As System.Object, e As System.EventArgs) Handles Text19.Leave
        trata_saida_foco(Text19, 2)
    End Sub

    Private Sub Text25_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text25.KeyPress
        tratarTextBox(Text25, 2, e)
    End Sub

    Private Sub Text25_Leave(sender As System.Object, e As System.EventArgs) Handles Text25.Leave
        trata_saida_foco(Text25, 2)
    End Sub

    Private Sub Text27_TextChanged(sender As System.Object, e As System.EventArgs) Handles Text27.TextChanged
        Try
            If Text27.Text <> "" Then
                ' The file name is appended straight to config.caminhoDasFotos, so that path must
                ' end with a separator. If the load fails, the error is shown and the previous
                ' picture is removed.
                Dim imagemAnterior As System.Drawing.Image = Image1.Image
                Image1.Image = System.Drawing.Image.FromFile(config.caminhoDasFotos + Text27.Text)
                ' The old image is disposed only after the new one is in place, because
                ' Image.FromFile keeps its file open until the image is disposed.
                If imagemAnterior IsNot Nothing Then imagemAnterior.Dispose()
            End If
        Catch ex As Exception
            Dim imagemFalha As System.Drawing.Image = Image1.Image
            Image1.Image = Nothing
            If imagemFalha IsNot Nothing Then imagemFalha.Dispose()
            mostrarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' F12 opens the city search. F11 opens the city registration dialog in inclusion mode, but
    ''' only when the user has the "Cadastrar cidade" permission.
    ''' </summary>
    Private Sub Text3_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Text3.KeyDown
        Select Case e.KeyCode
            Case Keys.F12 : chamarProcuraCidade()
            Case Keys.F11
                If possuiPermissao("Cadastros", "Cadastrar cidade") = True Then
                    FrmCadCidades.binclusao = True
                    FrmCadCidades.ShowDialog()
                End If
        End Select
    End Sub

    Private Sub Text3_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        tratarTextBox(Text3, 3, e)
    End Sub

    Private Sub Text3_Leave(sender As System.Object, e As System.EventArgs) Handles Text3.Leave
        trata_saida_foco(Text3, 3)
    End Sub

    ''' <summary>
    ''' Looks up the city each time Text3 is validated. e.Cancel is never set, so focus can always
    ''' leave the field.
    ''' </summary>
    Private Sub Text3_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles Text3.Validating
        localizarCidade()
    End Sub

    Private Sub Text30_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text30.KeyPress
        tratarTextBox(Text30, 2, e)
    End Sub

    Private Sub Text30_Leave(sender As System.Object, e As System.EventArgs) Handles Text30.Leave
        trata_saida_foco(Text30, 3)
    End Sub

    ''' <summary>
    ''' The document type chosen in Combo1 decides the check: index 0 means CPF and any other index
    ''' means CNPJ. An invalid number is cleared before the message, so it is never kept; an empty
    ''' field is not checked.
    ''' </summary>
    Private Sub Text8_Leave(sender As System.Object, e As System.EventArgs) Handles Text8.Leave
        If Text8.Text <> "" Then
            If Combo1.SelectedIndex = 0 Then
                If validarCPF(Text8.Text) = False Then
                    Text8.Text = ""
                    MsgBox("O número de cpf informado está incorreto!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            Else
                If validarCNPJ(Text8.Text) = False Then
                    Text8.Text = ""
                    MsgBox("O número de cnpj informado está incorreto!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        End If
    End Sub

#Region "Programação combo4"
    ''' <summary>
    ''' KeyPreview is off while Combo4 has focus and back on when it leaves, so the form does not
    ''' see this control's keystrokes before the control does.
    ''' </summary>
    Public Sub Combo4Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo4.Enter
        Me.KeyPreview = False ' desativa a proriedade para previw do form
    End Sub

    Public Sub Combo4Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo4.Leave
        Me.KeyPreview = True ' ativa a proriedade para previw do form
    End Sub

    Public Sub Combo4KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Combo4.KeyPress
        ' Asc of the Enter character is 13, equal to Keys.Enter. Pressing Enter here moves to the
        ' second tab.
        If Asc(e.KeyChar) = Keys.Enter Then
            SSTab1.SelectedIndex = 1
        End If
    End Sub

#End Region

#Region "programação text13"
    Public Sub Text13Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text13.Enter
        Me.KeyPreview = False ' desativa a proriedade para previw do form
    End Sub

    Public Sub Text13Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text13.Leave
        Me.KeyPreview = True ' ativa a proriedade para previw do form
    End Sub

    Public Sub Text13KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress

        ' Enter is consumed and moves to the third tab instead of adding a line break.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            SSTab1.SelectedIndex = 2
        End If
        ' Character code 39 is the single quote; marking it handled keeps apostrophes out of this
        ' field.
        If Asc(e.KeyChar) = 39 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Grid de referência"

    ''' <summary>
    ''' The dialogs use their default instances. Inclusion passes the customer code from Text11,
    ''' while editing passes the reference's own code from grid column 0. Disposing after ShowDialog
    ''' makes the next use get a new form.
    ''' </summary>
    Public Sub _Toolbar1_Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button1.Click
        FrmCadReferencia.nCodigo = Text11.Text
        FrmCadReferencia.binclusao = True
        FrmCadReferencia.ShowDialog()
        FrmCadReferencia.Dispose()
    End Sub

    Public Sub _Toolbar1_Button2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button2.Click
        ' An empty grid or first cell means there is no reference to edit.
        If Grid1.CurrentRow IsNot Nothing AndAlso Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
            FrmCadReferencia.nCodigo = Grid1.CurrentRow.Cells(0).Value.ToString
            FrmCadReferencia.binclusao = False
            FrmCadReferencia.ShowDialog()
            FrmCadReferencia.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Deletes only when exclui returns True, then reloads the grid. CLng makes the value in the
    ''' statement numeric. Any error, such as no current row, goes to mostrarErro.
    ''' </summary>
    Public Sub _Toolbar1_Button3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button3.Click
        Try
            If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
                If exclui() = True Then
                    instrucaoSQL = "delete from referencia_cliente where ncodigo = " + CLng(Grid1.CurrentRow.Cells(0).Value).ToString
                    executarSQL(instrucaoSQL)
                    dadosDaGridReferencias()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

#End Region

#Region "Autorizado"
    ''' <summary>
    ''' Same inclusion flow as the reference grid, opening the authorized-person dialog for the
    ''' customer in Text11.
    ''' </summary>
    Public Sub _Toolbar2_Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar2_Button1.Click
        FrmCadAutorizado.nCodigo = Text11.Text
        FrmCadAutorizado.binclusao = True
        FrmCadAutorizado.ShowDialog()
        FrmCadAutorizado.Dispose()
    End Sub

    Public Sub _Toolbar2_Button2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar2_Button2.Click
        If Grid2.CurrentRow IsNot Nothing AndAlso Grid2.CurrentRow.Cells(0).Value.ToString <> "" Then
            FrmCadAutorizado.nCodigo = Grid2.CurrentRow.Cells(0).Value.ToString
            FrmCadAutorizado.binclusao = False
            FrmCadAutorizado.ShowDialog()
            FrmCadAutorizado.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Removes the selected authorized person by the code in column 0 once exclui returns True,
    ''' then refreshes Grid2.
    ''' </summary>
    Public Sub _Toolbar2_Button3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar2_Button3.Click
        Try
            If Grid2.CurrentRow.Cells(0).Value.ToString <> "" Then
                If exclui() = True Then
                    instrucaoSQL = "delete from autorizado where ncodigo = " + CLng(Grid2.CurrentRow.Cells(0).Value).ToString()
                    executarSQL(instrucaoSQL)
                    dadosDaGridAutorizado()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

#End Region

#Region "Grid de criança"

    ''' <summary>
    ''' Opens the child dialog in inclusion mode for the customer in Text11.
    ''' </summary>
    Public Sub _Toolbar3_Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar3_Button1.Click
        FrmCadCrianca.nCodigo = Text11.Text
        FrmCadCrianca.binclusao = True
        FrmCadCrianca.ShowDialog()
        FrmCadCrianca.Dispose()
    End Sub

    Public Sub _Toolbar3_Button2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar3_Button2.Click
        If Grid3.CurrentRow.Cells(0).Value.ToString <> "" Then
            FrmCadCrianca.nCodigo = Grid3.CurrentRow.Cells(0).Value.ToString
            FrmCadCrianca.binclusao = False
            FrmCadCrianca.ShowDialog()
            FrmCadCrianca.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected dependente row by the code in column 0 once exclui returns True, then
    ''' refreshes Grid3.
    ''' </summary>
    Public Sub _Toolbar3_Button3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar3_Button3.Click
        Try

            If Grid3.CurrentRow.Cells(0).Value.ToString <> "" Then
                If exclui() = True Then
                    instrucaoSQL = "delete from dependente where ncodigo = " + CLng(Grid3.CurrentRow.Cells(0).Value).ToString()
                    executarSQL(instrucaoSQL)
                    dadosDaGridCrianca()
                End If
            End If

        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Marks Return as handled so that Enter in the grid does not move the selection to the next
    ''' row.
    ''' </summary>
    Public Sub Grid1KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
        End If
    End Sub

    Public Sub Grid2KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid2.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
        End If
    End Sub

    Public Sub Grid3KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid3.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Enter moves to the fifth tab; the keystroke itself is not consumed, unlike in Text13, and
    ''' apostrophes are blocked the same way.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            SSTab1.SelectedIndex = 4
        End If
        If Asc(e.KeyChar) = 39 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same KeyPreview switching as Combo4 and Text13, covering the time TextBox2 has focus.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        Me.KeyPreview = False ' desativa a proriedade para previw do form
    End Sub

    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        Me.KeyPreview = True ' ativa a proriedade para previw do form
    End Sub


End Class
