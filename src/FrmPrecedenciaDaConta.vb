' Shows the receivable accounts tied to one renegotiation and lets the user open the sale each
' account came from. The caller sets codigoReparcelamento before showing the form, because Load
' formats the grid and then fills it from that code straight away. Each row keeps the sale code in
' column 0, and mostrarOrigem reads it when the user double-clicks the grid or clicks the image or
' label. It then opens FrmVendas modally with some of its buttons disabled.
Imports System.Data.Common
Imports Npgsql

Public Class FrmPrecedenciaDaConta

    Public codigoDaVenda As String
    ''' <summary>
    ''' Read only inside mostra_dados during Load, so changing it after the form has loaded has no
    ''' effect.
    ''' </summary>
    Public codigoReparcelamento As String
    ''' <summary>
    ''' Held at form level so the Catch block can close a reader that was opened before the failure.
    ''' </summary>
    Dim reader As DbDataReader
    Dim instrucaoSQL As String


    Private Sub Command1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub FrmPrecedenciaDaConta_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        formata_Grid()
        mostra_dados()
        Me.ActiveControl = Grid1
    End Sub

    Private Sub formata_Grid()
        'Formata a Grid
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(1).Width = 130
        Grid1.Columns(2).Width = 130
        Grid1.Columns(3).Width = 130

        criarLinhasBranco(Grid1, 8)

    End Sub

    Private Sub mostra_dados()
        ' Reset first so the Catch block never closes a reader left over from an earlier call.
        reader = Nothing
        Try
            Grid1.Rows.Clear()
            ' Only links with ctipo 'E' are listed. Apostrophes are doubled so the code stays
            ' inside its quoted literal, for example A'B becomes A''B.
            instrucaoSQL = "select cr.nvalor,cr.demissao,cr.dvencimento,cr.nvenda from conta_receber cr,conta_reparcelamento cp " & _
            "where cp.nconta_receber = cr.ncodigo and cp.nreparcelamento = '" & Replace(codigoReparcelamento, "'", "''") & "' and cp.ctipo = 'E'"
            reader = selecionarSQL(instrucaoSQL)

            While reader.Read()
                ' Declares indexes 0 to 4, but only the four that match the grid's columns are
                ' filled.
                Dim aRow(4) As String
                ' A null sale becomes an empty string, which mostrarOrigem treats as an account
                ' that did not come from a sale.
                If Not IsDBNull(reader("nvenda")) Then
                    aRow(0) = (reader("nvenda").ToString)
                Else
                    aRow(0) = ""
                End If
                aRow(1) = FormatCurrency(reader("nvalor"), 2)
                aRow(2) = formatarData(reader("demissao").ToString)
                aRow(3) = formatarData(reader("dvencimento").ToString)
                Grid1.Rows.Add(aRow)
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 8)
        Catch ex As Exception
            mostrarErro(ex)
            If Not reader Is Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        ' Rows whose value cell is empty are skipped, so padding rows do not open anything.
        If Grid1.CurrentRow.Cells(1).Value.ToString <> "" Then
            mostrarOrigem()
        End If
    End Sub

    Private Sub Image5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image5.Click
        mostrarOrigem()
    End Sub


    Private Sub Label7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.Click
        mostrarOrigem()
    End Sub
    Private Sub mostrarOrigem()
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then
            MsgBox("Essa conta não é originada de uma venda", MsgBoxStyle.Information, "Controle de lojas")
            Exit Sub
        End If

        FrmVendas.ncodigo_da_venda = Grid1.CurrentRow.Cells(0).Value.ToString
        ' These buttons are disabled before ShowDialog, so they are unavailable while the sale is
        ' opened from this form.
        FrmVendas.Command1.Enabled = False
        FrmVendas.Command6.Enabled = False
        FrmVendas.Command3.Enabled = False
        FrmVendas.Command4.Enabled = False
        FrmVendas.Command5.Enabled = False

        FrmVendas.ShowDialog()
        ' The default form instance is disposed after the dialog closes, and the next access
        ' creates a fresh one.
        FrmVendas.Dispose()

    End Sub
    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Marking Enter as handled stops the grid's default move to the next row, so the
            ' current row stays selected.
            e.Handled = True
        End If
    End Sub
End Class
