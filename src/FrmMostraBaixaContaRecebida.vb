' Shows the payments recorded against one receivable account and lets the user reverse a payment
' or open its notes. The caller sets codigo_conta before showing the form, and reads fezAlteracao
' after it closes to learn whether anything changed. On load the grid columns are laid out first,
' then mostrar_dados fills one row per payment and tratarSelecaoGrid enables the action buttons
' only when the current row holds a payment key. Both actions reload the grid after they finish
' and set fezAlteracao.
Option Strict Off
Option Explicit On

Imports System.Data.Common

Public Class FrmMostraBaixaContaRecebida
    ''' <summary>
    ''' Account key used in the query filter; it must convert to a Long, or mostrar_dados reports an
    ''' error and leaves the grid empty.
    ''' </summary>
    Public codigo_conta As String
    ''' <summary>
    ''' Reset to False after the first load, so only the reversal or notes actions can leave it
    ''' True.
    ''' </summary>
    Public fezAlteracao As Boolean

    ''' <summary>
    ''' Shared with mostrar_dados so its error handler can close a reader that was opened before the
    ''' failure.
    ''' </summary>
    Dim reader As DbDataReader = Nothing

    Dim instrucaoSQL As String


    ''' <summary>
    ''' Must run before mostrar_dados, because it addresses columns 0 to 8 by index, and
    ''' mostrar_dados fills them in that order.
    ''' </summary>
    Private Sub formata_grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' The narrowest width keeps the code column out of view; it still holds the key.
        Grid1.Columns(0).Width = Grid1.Columns(0).MinimumWidth 'codigo
        Grid1.Columns(1).Width = 81 'data
        Grid1.Columns(2).Width = 79 'descontos
        Grid1.Columns(3).Width = 84 'acrescimos
        Grid1.Columns(4).Width = 83 'valor
        Grid1.Columns(5).Width = 102 'tipo
        Grid1.Columns(6).Width = 134 'forma de pagto
        Grid1.Columns(7).Width = 70 'obs
        Grid1.Columns(8).Width = 82 'ndocto

        criarLinhasBranco(Grid1, 10)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database each time it is called, so it also serves as the refresh
    ''' after each change.
    ''' </summary>
    Private Sub mostrar_dados()

        ' Cleared first so the error handler never closes a reader left over from an earlier call.
        reader = Nothing
        Try


            Grid1.Rows.Clear()

            ' The joined query returns its columns in a different order from the grid, so each
            ' value below is read by column name.
            instrucaoSQL = "select cnumero_docto,baixa_conta_receber.ncodigo,ddata_baixa,ndesconto,nacrescimo,nvalor_baixa,ctipo_baixa,forma_pagto.cdescricao,cobs from baixa_conta_receber,forma_pagto " _
            & "where nforma_pagto = forma_pagto.ncodigo and nconta_receber = " & CLng(codigo_conta).ToString() & " order by baixa_conta_receber.ncodigo"

            reader = selecionarSQL(instrucaoSQL)

            While reader.Read()

                Dim valores(9) As String

                valores(0) = reader.Item("nCodigo").ToString()
                valores(1) = formatarData(reader.Item("ddata_baixa").ToString())
                valores(2) = FormatCurrency(reader.Item("ndesconto").ToString(), 2)
                valores(3) = FormatCurrency(reader.Item("nacrescimo").ToString(), 2)
                valores(4) = FormatCurrency(reader.Item("nvalor_baixa").ToString(), 2)
                ' Only the code "P" shows as "Parcial"; any other value, including an empty one,
                ' shows as "Integral".
                valores(5) = IIf(reader.Item("ctipo_baixa").ToString() = "P", "Parcial", "Integral").ToString()
                valores(6) = reader.Item("cdescricao").ToString()
                valores(7) = reader.Item("cobs").ToString()
                valores(8) = reader.Item("cnumero_docto").ToString()
                Grid1.Rows.Add(valores)

            End While
            reader.Close()

            criarLinhasBranco(Grid1, 10)
            ' Called after the reload because the current row may now be a blank row, which must
            ' disable the buttons.
            tratarSelecaoGrid()
        Catch ex As Exception
            mostrarErro(ex)
            If (Not IsNothing(reader)) Then
                reader.Close()
            End If
        End Try


    End Sub


    ''' <summary>
    ''' The permission strings are checked before anything else; chave_acesso is then reused to hold
    ''' the key of the selected payment.
    ''' </summary>
    Private Sub cmdExcluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExcluir.Click
        Dim chave, chave_acesso As String

        chave = "Ficha do cliente"
        chave_acesso = "Estornar pagamentos"

        If possuiPermissao(chave, chave_acesso) Then

            If Grid1.CurrentRow.Cells(0).Value.ToString() <> "" Then

                If (MsgBox("Deseja realmente excluir essa baixa?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes) Then

                    chave_acesso = Grid1.CurrentRow.Cells(0).Value.ToString()
                    ' The grid is reloaded and the change flagged only when the reversal reports
                    ' success.
                    If estornarBaixa(chave_acesso) Then

                        fezAlteracao = True
                        mostrar_dados()

                    End If

                End If
            End If
        End If
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets fezAlteracao even if nothing was edited in the notes dialog, since the dialog does not
    ''' report whether it changed anything.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If Grid1.CurrentRow.Cells(0).Value.ToString() <> "" Then
            FrmMostraObsBaixaConta.nCodigoConta = Grid1.CurrentRow.Cells(0).Value.ToString()
            FrmMostraObsBaixaConta.ShowDialog()
            ' Disposed after the modal dialog closes, so the next call opens it again with a new
            ' key.
            FrmMostraObsBaixaConta.Dispose()
            mostrar_dados()
            fezAlteracao = True
        End If

    End Sub

    Private Sub FrmMostraBaixaContaRecebida_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CentralizaForm(Me)

        formata_grid()
        mostrar_dados()
        fezAlteracao = False

        ActiveControl = Grid1

    End Sub

    Private Sub Grid1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.Click
        tratarSelecaoGrid()
    End Sub

    Private Sub tratarSelecaoGrid()
        ' Convert.ToString is used so a blank row with an empty cell reads as "", which keeps the
        ' buttons disabled and the click handlers off rows without a key.
        If Grid1.CurrentRow IsNot Nothing AndAlso Convert.ToString(Grid1.CurrentRow.Cells(0).Value) <> "" Then
            CmdExcluir.Enabled = True
            Command1.Enabled = True
        Else
            CmdExcluir.Enabled = False
            Command1.Enabled = False
        End If
    End Sub

    Private Sub Grid1_RowColChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.SelectionChanged
        tratarSelecaoGrid()
    End Sub
    Private Sub Grid1KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown

        ' Marks Enter as handled so the grid does not react to the key.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
End Class
