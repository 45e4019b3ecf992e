Imports System.Data.Common

Public Class FrmMostraCondicoesPagamento
    ' Lists the sale conditions (condicao_pagto nsituacao 0 sales or 2 both) with the sale total
    ' corrected by each condition's ncorrecao and the value of each instalment; Grid2 shows the
    ' instalments of the selected condition dated from today (parcelamentoGrid fills six cells a
    ' row, hence its three hidden columns). The chosen condition goes
    ' back in condicaoPagto, whose codigo stays empty when the user leaves without choosing.
    Public valorTotal As String

    ''' <summary>
    ''' The instalment count is the number of "\"-separated parts of cdescricao, so "30\60\90" gives
    ''' 3. The corrected total is valorTotal × (1 + ncorrecao/100) rounded to 2 places: 100 with 5
    ''' gives 105.00, and each instalment shows 35.00. valorTotal must be text that CDbl can read,
    ''' and it is set before ShowDialog.
    ''' </summary>
    Private Sub preencherCondicoes()
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select ncodigo, cdescricao, ncorrecao from condicao_pagto where nsituacao in (0, 2) order by ncodigo").ExecuteReader()
            While reader.Read
                Dim parcelas As Integer = Split(reader("cdescricao").ToString, "\").Length
                Dim corrigido As Double = Math.Round(CDbl(valorTotal) * (1 + CDbl(reader("ncorrecao")) / 100), 2)
                Grid1.Rows.Add(reader("ncodigo").ToString, reader("cdescricao").ToString, parcelas.ToString, FormatNumber(reader("ncorrecao"), 2) & "%", FormatCurrency(corrigido, 2), FormatCurrency(corrigido / parcelas, 2))
            End While
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub mostrarParcelas()
        Try
            Grid2.Rows.Clear()
            ' Convert.ToString turns an empty cell into "", so a missing row or a blank row leaves
            ' Grid2 empty.
            If Grid1.CurrentRow IsNot Nothing AndAlso Convert.ToString(Grid1.CurrentRow.Cells(4).Value) <> "" Then
                ' Cell 4 holds currency text. CDbl reads it back as a number and CStr passes it on
                ' without the currency format.
                parcelamentoGrid(Grid1.CurrentRow.Cells(1).Value.ToString, CStr(CDbl(Grid1.CurrentRow.Cells(4).Value)), dataAtual(), Grid2)
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen row into condicaoPagto, removing the display formatting. For example,
    ''' "5,00%" becomes "5" and "R$ 105,00" becomes "105". The caller reads condicaoPagto after the
    ''' dialog closes.
    ''' </summary>
    Private Sub escolherCondicao()
        If Grid1.CurrentRow IsNot Nothing Then
            condicaoPagto.codigo = Grid1.CurrentRow.Cells(0).Value.ToString
            condicaoPagto.descricao = Grid1.CurrentRow.Cells(1).Value.ToString
            condicaoPagto.qtdeParcela = Grid1.CurrentRow.Cells(2).Value.ToString
            condicaoPagto.correcao = CStr(CDbl(Replace(Grid1.CurrentRow.Cells(3).Value.ToString, "%", "")))
            condicaoPagto.valorOriginal = CStr(CDbl(valorTotal))
            condicaoPagto.valorCorrigido = CStr(CDbl(Grid1.CurrentRow.Cells(4).Value))
            Me.Close()
        End If
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        escolherCondicao()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Grid1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        escolherCondicao()
    End Sub

    Private Sub Grid1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If eventArgs.KeyCode = Keys.Enter Then
            eventArgs.Handled = True
            ' Enter chooses the condition. Handled keeps the grid from first moving to the next
            ' row.
            escolherCondicao()
        End If
    End Sub

    Private Sub Grid1_SelectionChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.SelectionChanged
        ' Keeps Grid2 in step with the selected condition.
        mostrarParcelas()
    End Sub

    Private Sub FrmMostraCondicoesPagamento_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' Each opening starts with a new condicaoPagamento, so an earlier choice never carries
        ' over.
        condicaoPagto = New condicaoPagamento
        Text1.Text = FormatCurrency(valorTotal, 2)
        preencherCondicoes()
        ' Shows the instalments of the row selected after filling, before the user moves.
        mostrarParcelas()
        Me.ActiveControl = Grid1
    End Sub
End Class
