' Form that collects a date range, a payment condition and SAT filter options, then passes them to
' the summarized sales report routine. On load it sets both dates to today and fills the condition
' list from the database, with "Todas" first.
Imports System.Windows.Forms

Public Class FrmSelecionaTipoVenda
    Dim reader As Common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        Cursor = Cursors.WaitCursor

        ' The three SAT radio states are passed separately, so the report routine decides which
        ' option applies.
        Call ModuloRelatoriosMovimentacao.relatorioVendasResumido(DTPicker1.Value, DTPicker2.Value, Combo2.Text, radioTodosSAT.Checked, radioSimSAT.Checked, radioNaoSAT.Checked, Me.checkBox1.Checked)

        Cursor = Cursors.Default

    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Close()
    End Sub

    Private Sub FrmSelecionaTipoVenda_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Call ModuloValidacoes.tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmSelecionaTipoVenda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Cleared first so the Catch block closes the reader only when the query actually returned
        ' one.
        reader = Nothing

        Try
            Call ModuloValidacoes.CentralizaForm(Me)

            Me.DTPicker1.Value = [DateAndTime].Today
            Me.DTPicker2.Value = [DateAndTime].Today

            ' Added before the database rows so it sits at index 0, the default chosen below.
            Me.Combo2.Items.Add("Todas")

            instrucaoSQL = "select cdescricao from condicao_pagto order by cdescricao "
            reader = ModuloDataBase.selecionarSQL(instrucaoSQL)

            While reader.Read
                Me.Combo2.Items.Add(reader.Item("cdescricao").ToString())
            End While

            reader.Close()

            ' Index 0 exists even when the query returns no rows.
            Me.Combo2.SelectedIndex = 0

            Me.ActiveControl = Me.Combo2

        Catch ex As Exception
            Call ModuloValidacoes.mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub


    Private Sub Label2Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles label2.Click
        FrmExplicacaoInconsistenciasTotalizacaoFormasPagto.ShowDialog()
    End Sub
End Class
