Imports System.Data.Common
''' <summary>
''' Pays, in full or in part, the bill on FrmContasPagar's current row (code in cell 0, kind
''' 'COMPRAS' or 'DIVERSO' in cell 8). valorConta is the bill's open balance, set by the caller.
''' The payment goes into baixa_conta_pagar_compra or baixa_conta_pagar_diverso; the view
''' movimento_de_conta takes it from there as a debit of the chosen account.
''' </summary>
Public Class FrmBaixaContasPagar

    Public valorConta As Double

    Private Sub preencherCombo(ByVal combo As ComboBox, ByVal conexao As DbConnection, ByVal sql As String)
        Dim tabela As New DataTable
        tabela.Load(criarComando(conexao, sql).ExecuteReader())
        combo.DisplayMember = "cnome"
        combo.ValueMember = "ncodigo"
        combo.DataSource = tabela
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            Dim valor As Decimal = CDec(Text3.Text)
            Dim saldo As Decimal = CDec(valorConta)
            Dim desconto As Decimal = 0
            Dim acrescimo As Decimal = 0
            If valor <= 0 Then
                MsgBox("O valor da baixa deve ser maior que zero!", MsgBoxStyle.Information, "Controle de lojas")
                Exit Sub
            End If
            ' A partial payment leaves the bill open; a full one closes it, the difference to the
            ' balance being the discount or the addition.
            If Combo1.SelectedIndex = 1 Then
                If valor >= saldo Then
                    MsgBox("O valor da baixa parcial não pode ser maior do que o saldo da parcela!", MsgBoxStyle.Information, "Controle de lojas")
                    Exit Sub
                End If
            ElseIf valor < saldo Then
                desconto = saldo - valor
            Else
                acrescimo = valor - saldo
            End If

            ' Cheques wait to be cleared (pré-datados); any other form counts at once on the
            ' payment date, which is what the cash closing reads for account 1.
            Dim cheque As Boolean = CInt(CType(Combo2.SelectedItem, DataRowView)("ncheque")) = 1
            Dim data As Date = DTPicker1.Value.Date.Add(TimeOfDay.TimeOfDay)
            Dim tabela As String
            Dim colunaConta As String
            If FrmContasPagar.Grid1.CurrentRow.Cells(8).Value.ToString = "DIVERSO" Then
                tabela = "baixa_conta_pagar_diverso"
                colunaConta = "nconta_pagar"
            Else
                tabela = "baixa_conta_pagar_compra"
                colunaConta = "nconta_pagar_compra"
            End If

            conexao = getConexao()
            criarComando(conexao, "insert into " & tabela & " (ncodigo, " & colunaConta & ", nvalor_baixa, nforma_pagto, nacrescimo, ndesconto, ctipo_baixa, cobs, ddata_baixa, " & _
                         "ddata_compensacao, nconta, ncompensado, cnumero_docto, nbanco, ddata_prevista, nfuncionario_baixa) " & _
                         "values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, (select nbanco from conta_bancaria where ncodigo = @p10), @p13, @p14)", _
                         CInt(nextId(tabela)), CInt(FrmContasPagar.Grid1.CurrentRow.Cells(0).Value), valor, CInt(Combo2.SelectedValue), acrescimo, desconto, _
                         If(Combo1.SelectedIndex = 1, "P", "I"), Trim(Text5.Text), data, If(cheque, CObj(DBNull.Value), data), CInt(Combo3.SelectedValue), _
                         If(cheque, 0, 1), Trim(Text4.Text), DTPicker2.Value.Date, CInt(user.nCodigo)).ExecuteNonQuery()
            conexao.Close()
            conexao = Nothing
            FrmContasPagar.mostra_dados()
            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        ' A full payment suggests the whole balance; a partial one is typed.
        If Combo1.SelectedIndex = 0 Then
            Text3.Text = FormatNumber(valorConta, 2)
        Else
            Text3.Text = ""
        End If
    End Sub

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        tratarTextBox(Text3, 2, eventArgs)
    End Sub

    Private Sub FrmBaixaContasPagar_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmBaixaContasPagar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Dim conexao As DbConnection = Nothing
        Try
            Text1.Text = FrmContasPagar.Grid1.CurrentRow.Cells(1).Value.ToString
            Text6.Text = FrmContasPagar.Grid1.CurrentRow.Cells(2).Value.ToString
            Text7.Text = FrmContasPagar.Grid1.CurrentRow.Cells(5).Value.ToString
            Text2.Text = FormatCurrency(valorConta, 2)
            conexao = getConexao()
            preencherCombo(Combo2, conexao, "select ncodigo, cdescricao as cnome, ncheque from forma_pagto order by ncodigo")
            ' Active accounts; account 1 is the cash.
            preencherCombo(Combo3, conexao, "select cb.ncodigo, case when cb.ncodigo = 1 then 'Caixa' else b.cnome || ' - ' || cb.cnumero_conta end as cnome " & _
                           "from conta_bancaria cb, banco b where cb.nbanco = b.ncodigo and cb.nativo = 1 order by cb.ncodigo")
            Combo2.SelectedValue = 1
            Combo3.SelectedValue = 1
            DTPicker1.Value = Today
            DTPicker2.Value = Today
            Combo1.SelectedIndex = 0
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        Me.ActiveControl = Combo1
    End Sub

End Class
