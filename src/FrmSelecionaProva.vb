' Lets the user pick a record from the prova table, joined to cliente, and hand its code back
' through the shared nRetorno value. Combo1 chooses between listing every client or one client,
' and Combo2 supplies the nfinalizada flag. Text10 holds the client code, and its name is looked
' up into Text15. Command1 loads matching rows into Grid1, and any change to a filter clears the
' grid back to blank rows. Confirming with Command4 or a double-click stores the first cell of the
' current row in nRetorno and closes the form, while Load resets nRetorno to 0 first.
Option Strict Off
Option Explicit On
Imports System.Data.Common


Public Class FrmSelecionaProva
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kept at form level so the Catch in mostra_dados can close whatever reader was opened.
    ''' </summary>
    Dim reader As DbDataReader
    ''' <summary>
    ''' A separate reader for the client lookup, so localizarCliente does not touch the grid query's
    ''' reader.
    ''' </summary>
    Dim readerCliente As DbDataReader
    ''' <summary>
    ''' Shared by both queries, and each query overwrites it before use.
    ''' </summary>
    Dim instrucaoSQL As String

    ''' <summary>
    ''' Sets header and cell alignment and widths for columns 0 to 4, then calls criarLinhasBranco
    ''' with 17. Load runs this before tratarSelecaoGrid, which reads Grid1.CurrentRow.
    ''' </summary>
    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).Width = 60
        Grid1.Columns(1).Width = 300
        Grid1.Columns(2).Width = 110
        Grid1.Columns(3).Width = 109
        Grid1.Columns(4).Width = 132

        criarLinhasBranco(Grid1, 17)
    End Sub

    ''' <summary>
    ''' Builds the query from Combo1's mode and fills Grid1 with one row per record: code, fantasy
    ''' name, formatted date, status text, currency value and client code.
    ''' </summary>
    Private Sub mostra_dados()

        reader = Nothing
        Try

            ' The current row position is saved so the same position can be reselected after the
            ' refill.
            Dim rw As Integer = Grid1.CurrentRow.Index

            Select Case Combo1.SelectedIndex
                Case 0
                    ' Combo2.SelectedIndex is concatenated directly as the nfinalizada value, so
                    ' index 0 matches 0 and index 1 matches 1.
                    instrucaoSQL = _
                      "select nfinalizada,prova.ncodigo as codprova,ddata,dvencimento,nvalor,cliente.ncodigo as codcli,cliente.cfantasia,thora from prova,cliente where prova.ncliente = cliente.ncodigo and nfinalizada = " & Combo2.SelectedIndex & " order by prova.ncodigo"
                Case 1
                    ' Text10 is converted with CLng before being concatenated, and a conversion
                    ' failure ends in the Catch, which reports it through mostrarErro.
                    If Text10.Text <> "" Or Text15.Text <> "" Then
                        instrucaoSQL = _
                          "select nfinalizada,prova.ncodigo as codprova,ddata,dvencimento,nvalor,cliente.ncodigo as codcli,cliente.cfantasia,thora from prova,cliente where prova.ncliente = cliente.ncodigo and ncliente = " & CLng(Text10.Text) & " and nfinalizada = " & Combo2.SelectedIndex & " order by prova.ncodigo"
                    Else
                        MsgBox("Informe o cliente!", MsgBoxStyle.Information, "Controle de lojas")
                        ' Leaving here happens before Grid1 is cleared, so the rows already shown
                        ' stay in place.
                        Exit Sub
                    End If

            End Select

            Grid1.Rows.Clear()
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                Dim novaLinha As String()
                ' ReDim(6) gives seven slots, but only indexes 0 to 5 are filled.
                ReDim novaLinha(6)
                novaLinha(0) = reader("codprova").ToString
                novaLinha(1) = reader("cfantasia").ToString
                novaLinha(2) = formatarData(reader("ddata").ToString)
                ' An nfinalizada of 1 shows "Concluída", and any other value shows "Aberta".
                novaLinha(3) = IIf(CInt(reader("nfinalizada")) = 1, "Concluída", "Aberta").ToString
                novaLinha(4) = FormatCurrency(reader("nvalor"))
                novaLinha(5) = reader("codcli").ToString
                Grid1.Rows.Add(novaLinha)
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 17)
            ' Reselects the saved index, after the grid has been padded to 17 rows again.
            selecionarLinhaGrid(Grid1, rw)
        Catch excecao As Exception
            mostrarErro(excecao)
            ' Because reader was set to Nothing at the top, this closes only a reader opened
            ' during this call.
            If reader Is Nothing = False Then
                reader.Close()
            End If
        End Try
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged

        ' Changing the mode invalidates the listed rows, so the grid is emptied until Command1
        ' runs again.
        Grid1.Rows.Clear()
        criarLinhasBranco(Grid1, 17)
    End Sub

    Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged

        Grid1.Rows.Clear()
        criarLinhasBranco(Grid1, 17)
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        ' The buttons are disabled while loading. Command4 is not re-enabled here;
        ' tratarSelecaoGrid decides that from the current row.
        Command3.Enabled = False
        Command4.Enabled = False
        Command2.Enabled = False
        mostra_dados()
        tratarSelecaoGrid()
        Command3.Enabled = True
        Command2.Enabled = True
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        chamarBuscaCliente()
    End Sub

    ''' <summary>
    ''' Opens the client search as a modal dialog and then reads nRetorno. A nonzero value is taken
    ''' as the chosen client code, which is copied to Text10 and looked up.
    ''' </summary>
    Private Sub chamarBuscaCliente()
        ' The flag is cleared before the dialog opens, and FrmConsultaClientes reads it.
        FrmConsultaClientes.bChamadaDoCadastro = False
        FrmConsultaClientes.ShowDialog()
        FrmConsultaClientes.Dispose()
        If nRetorno <> 0 Then
            Text10.Text = nRetorno
            localizarCliente()
        End If
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        confirmarSelecao()
    End Sub

    Private Sub confirmarSelecao()
        ' Padding rows have an empty first cell, so clicking one does nothing. A row showing 42
        ' sets nRetorno to 42.
        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
            nRetorno = CInt(Grid1.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub

    Private Sub FrmSelecionaProva_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F5 moves focus to Command1.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            Command1.Focus()
        End If
    End Sub

    Private Sub FrmSelecionaProva_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmSelecionaProva_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        tratarSelecaoGrid()

        Combo1.SelectedIndex = 0
        Combo2.SelectedIndex = 0
        nRetorno = 0

        Me.ActiveControl = Combo1
    End Sub

    Private Sub Text10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text10.TextChanged
        Grid1.Rows.Clear()
        ' Editing the client code makes the listed rows stale, so the grid is emptied.
        criarLinhasBranco(Grid1, 17)
    End Sub

    Private Sub Text10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text10.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F12 Then
            chamarBuscaCliente()
        End If
    End Sub

    Private Sub Text10_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text10.KeyPress
        tratarTextBox(Text10, 3, eventArgs)
    End Sub

    Private Sub Text10_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text10.Leave

        trata_saida_foco(Text10, 3)
    End Sub

    Private Sub Text10_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text10.Validating
        ' A numeric code with no matching client clears the name, shows msgReg and cancels
        ' validation, which keeps focus in Text10. Non-numeric text only clears the name.
        If IsNumeric(Text10.Text) = True Then
            If localizarCliente() = False Then
                Text15.Text = ""
                msgReg(Text10)
                eventArgs.Cancel = True
            End If
        Else
            Text15.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a client row comes back and also puts its cfantasia into Text15. The
    ''' condition ncodigo &gt; 0 excludes code 0 and negative codes, and any error returns False.
    ''' </summary>
    Private Function localizarCliente() As Boolean
        readerCliente = Nothing
        Try
            localizarCliente = False
            instrucaoSQL = "select cfantasia,ndia_vencimento from cliente where ncodigo = " & CLng(Text10.Text) & " and ncodigo > 0"
            readerCliente = selecionarSQL(instrucaoSQL)

            If readerCliente.Read Then
                localizarCliente = True
                Text15.Text = readerCliente("cfantasia").ToString
            End If
            readerCliente.Close()
        Catch excecao As Exception
            mostrarErro(excecao)
            If readerCliente Is Nothing = False Then
                readerCliente.Close()
            End If
            localizarCliente = False
        End Try
    End Function

    Private Sub Grid1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.Click
        tratarSelecaoGrid()
    End Sub

    Private Sub tratarSelecaoGrid()

        ' Command4 is enabled only when the current row's first cell holds a code, which rules out
        ' the blank padding rows.
        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
            Command4.Enabled = True
        Else
            Command4.Enabled = False
        End If
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick

        confirmarSelecao()

    End Sub

    Private Sub Grid1_RowColChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.SelectionChanged
        tratarSelecaoGrid()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown

        ' Marking Enter as handled stops the DataGridView from moving the current row down on
        ' Enter.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If

    End Sub

End Class
