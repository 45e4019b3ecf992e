' Lists the payments recorded against the payable account selected in another form, and lets the
' user delete one of them. ctipo_conta decides which grid supplies that account: FrmContasPagar's
' or FrmContasPagas's. The account's type decides which table is used: "DIVERSO" means
' baixa_conta_pagar_diverso, and anything else means baixa_conta_pagar_compra. On load the grid is
' formatted and then filled. A deletion runs a delete by the code held in column 0, then reloads
' this grid and FrmContasPagar's.
Option Strict Off
Option Explicit On


Imports System.Data.Common

Public Class FrmMostraBaixaContaPaga

    ''' <summary>
    ''' Must be set before the form loads, because Load already queries with it. "A PAGAR" reads the
    ''' account id from column 0 and its type from column 8 of FrmContasPagar's current row. Any
    ''' other value reads column 0 and column 1 of FrmContasPagas's current row.
    ''' </summary>
    Public ctipo_conta As String
    ''' <summary>
    ''' Kept at form level so the Catch in mostra_dados can close a reader left open by a failure
    ''' partway through.
    ''' </summary>
    Dim reader As DbDataReader
    Dim instrucaoSQL As String

    Private Sub cmdExcluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExcluir.Click

        Try

            ' When permission for this action is denied, the handler returns before any
            ' confirmation or SQL.
            If Not possuiPermissao("Financeiros", "Excluir conta paga") Then

                Exit Sub

            End If

            ' An empty code in column 0 means there is no payment to delete, so nothing happens.
            If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
                If MsgBox("Deseja realmente excluir essa baixa?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then


                    ' The table is picked by the same test mostra_dados makes: FrmContasPagar's
                    ' current row, column 8, when ctipo_conta is "A PAGAR", else FrmContasPagas's, column 1.
                    If (ctipo_conta = "A PAGAR" AndAlso FrmContasPagar.Grid1.CurrentRow.Cells(8).Value.ToString = "DIVERSO") OrElse (ctipo_conta <> "A PAGAR" AndAlso FrmContasPagas.Grid1.CurrentRow.Cells(1).Value.ToString = "DIVERSO") Then

                        ' CLng turns the cell text into a number before it goes into the SQL. For
                        ' example, "15" gives "delete from baixa_conta_pagar_diverso where ncodigo
                        ' = 15". Text that is not numeric raises an error, so the delete never
                        ' runs.
                        instrucaoSQL = "delete from baixa_conta_pagar_diverso where ncodigo = " & CLng(Grid1.CurrentRow.Cells(0).Value.ToString)

                    Else

                        instrucaoSQL = "delete from baixa_conta_pagar_compra where ncodigo = " & CLng(Grid1.CurrentRow.Cells(0).Value.ToString)

                    End If

                    ' This grid is reloaded before FrmContasPagar's, while the source form's
                    ' current row still names the account the query filters on. FrmContasPagar is
                    ' refreshed even when the source was FrmContasPagas.
                    executarSQL(instrucaoSQL)
                    mostra_dados()
                    FrmContasPagar.mostra_dados()
                End If
            End If
        Catch excecao As Exception

            ' Errors are shown to the user and not rethrown, so a failed delete leaves both grids
            ' as they were.
            mostrarErro(excecao)
        End Try

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Expects at least ten columns already defined on Grid1. Columns 0 to 7 are centred, while the
    ''' longer text in columns 8 and 9 is left-aligned.
    ''' </summary>
    Private Sub formata_grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


        ' Column 0 stays at its narrowest width and is never shown, but it must stay first because other code
        ' reads the code from Cells(0).
        Grid1.Columns(0).Width = Grid1.Columns(0).MinimumWidth
        ' Fixed pixel widths for the visible columns 1 to 9, which sum to 1025.
        Grid1.Columns(1).Width = 95
        Grid1.Columns(2).Width = 78
        Grid1.Columns(3).Width = 80
        Grid1.Columns(4).Width = 100
        Grid1.Columns(5).Width = 100
        Grid1.Columns(6).Width = 134
        Grid1.Columns(7).Width = 88
        Grid1.Columns(8).Width = 150
        Grid1.Columns(9).Width = 200

    End Sub

    Private Sub FrmMostraBaixaContaPaga_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' Formatting runs before filling, so the columns are styled before any row is added.
        formata_grid()
        mostra_dados()
    End Sub
    Private Sub mostra_dados()

        reader = Nothing
        Try

            ' Cleared first so that a reload after a deletion does not duplicate rows.
            Grid1.Rows.Clear()
            If ctipo_conta = "A PAGAR" Then

                If FrmContasPagar.Grid1.CurrentRow.Cells(8).Value.ToString = "DIVERSO" Then

                    ' Inner joins link each payment to its payment method, bank account and bank,
                    ' so a payment with no match in any of those tables is left out. The ||
                    ' operator builds cconta as the bank name, then " - conta ", then the account
                    ' number.
                    instrucaoSQL = "select cnumero_docto,baixa_conta_pagar_diverso.ncodigo,ddata_baixa,ndesconto,nacrescimo,nvalor_baixa,ctipo_baixa,nforma_pagto,cobs,cdescricao,banco.cnome ||' - conta '|| cnumero_conta as cconta from baixa_conta_pagar_diverso,forma_pagto,conta_bancaria,banco where banco.ncodigo = conta_bancaria.nbanco and nconta = conta_bancaria.ncodigo and nforma_pagto = forma_pagto.ncodigo and nconta_pagar = " & CLng(FrmContasPagar.Grid1.CurrentRow.Cells(0).Value.ToString)

                Else

                    ' Purchase payments link to their account through nconta_pagar_compra instead
                    ' of nconta_pagar.
                    instrucaoSQL = "select cnumero_docto,baixa_conta_pagar_compra.ncodigo,ddata_baixa,ndesconto,nacrescimo,nvalor_baixa,ctipo_baixa,nforma_pagto,cobs,cdescricao,banco.cnome ||' - conta '|| cnumero_conta as cconta from baixa_conta_pagar_compra,forma_pagto,conta_bancaria,banco where banco.ncodigo = conta_bancaria.nbanco and nconta = conta_bancaria.ncodigo and nforma_pagto = forma_pagto.ncodigo and nconta_pagar_compra = " & CLng(FrmContasPagar.Grid1.CurrentRow.Cells(0).Value.ToString)


                End If

            Else

                If FrmContasPagas.Grid1.CurrentRow.Cells(1).Value.ToString = "DIVERSO" Then

                    instrucaoSQL = "select cnumero_docto,baixa_conta_pagar_diverso.ncodigo,ddata_baixa,ndesconto,nacrescimo,nvalor_baixa,ctipo_baixa,nforma_pagto,cobs,cdescricao,banco.cnome ||' - conta '|| cnumero_conta as cconta from baixa_conta_pagar_diverso,forma_pagto,conta_bancaria,banco where nforma_pagto = forma_pagto.ncodigo and banco.ncodigo = conta_bancaria.nbanco and nconta = conta_bancaria.ncodigo and nconta_pagar = " & CLng(FrmContasPagas.Grid1.CurrentRow.Cells(0).Value.ToString)

                Else

                    instrucaoSQL = "select cnumero_docto,baixa_conta_pagar_compra.ncodigo,ddata_baixa,ndesconto,nacrescimo,nvalor_baixa,ctipo_baixa,nforma_pagto,cobs,cdescricao,banco.cnome ||' - conta '|| cnumero_conta as cconta from baixa_conta_pagar_compra,forma_pagto,conta_bancaria,banco where  nforma_pagto = forma_pagto.ncodigo and banco.ncodigo = conta_bancaria.nbanco and nconta = conta_bancaria.ncodigo and nconta_pagar_compra = " & CLng(FrmContasPagas.Grid1.CurrentRow.Cells(0).Value.ToString)
                End If

            End If
            reader = selecionarSQL(instrucaoSQL)

            While reader.Read
                ' Indices 0 to 9 follow the grid's column order; index 10 is left unset.
                Dim linha(10) As String
                ' The payment code goes into column 0, which the delete handler reads back.
                linha(0) = reader.Item("nCodigo").ToString
                linha(1) = formatarData(reader.Item("ddata_baixa").ToString)
                ' FormatCurrency renders the value as currency with two decimals, in the current
                ' culture's currency format.
                linha(2) = FormatCurrency(reader.Item("ndesconto"), 2)
                linha(3) = FormatCurrency(reader.Item("nacrescimo"), 2)
                linha(4) = FormatCurrency(reader.Item("nvalor_baixa"), 2)
                ' Only "P" shows as "Parcial"; any other value, including empty, shows as
                ' "Integral".
                If reader.Item("ctipo_baixa").ToString = "P" Then
                    linha(5) = "Parcial"
                Else
                    linha(5) = "Integral"
                End If
                linha(6) = reader.Item("cdescricao").ToString
                linha(7) = reader.Item("cnumero_docto").ToString
                linha(8) = reader.Item("cconta").ToString
                linha(9) = reader.Item("cobs").ToString

                Grid1.Rows.Add(linha)
            End While
            ' Closed before criarLinhasBranco runs, which is called with the grid and 8 once all
            ' data rows are in.
            reader.Close()
            criarLinhasBranco(Grid1, 8)
        Catch excecao As Exception
            mostrarErro(excecao)
            ' reader is still Nothing if the failure came before or inside selecionarSQL, so the
            ' null check avoids a second error here.
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

End Class
