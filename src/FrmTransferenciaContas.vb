Imports System.Data.Common
''' <summary>
''' Moves money from one account to another: a debit in the origin and a credit in the destination
''' (movimento_conta), both of the entry type 'Transferência entre contas' (seeded by the
''' schema). As in FrmLanctoCaixa, cash (account 1) entries are cleared at once and bank entries
''' wait for the bank reconciliation.
''' </summary>
Public Class FrmTransferenciaContas

    ''' <summary>
    ''' The type is looked up by this description in tipo_lancamento, with ctipo 'D' for the origin
    ''' entry and 'C' for the destination; if no row matches, the subquery puts null in
    ''' ntipo_lancamento.
    ''' </summary>
    Private Const descricaoTipo As String = "Transferência entre contas"

    ''' <summary>
    ''' Each combo gets its own DataTable from the caller's connection, so picking in one doesn't
    ''' move the other. SelectedIndex -1 leaves the combo empty until the user chooses, which CmdOk
    ''' checks.
    ''' </summary>
    Private Sub preencherCombo(ByVal combo As ComboBox, ByVal conexao As DbConnection)
        Dim tabela As New DataTable
        tabela.Load(criarComando(conexao, "select cb.ncodigo, case when cb.ncodigo = 1 then 'Caixa' else b.cnome || ' - ' || cb.cnumero_conta end as cnome " & _
                                 "from conta_bancaria cb, banco b where cb.nbanco = b.ncodigo and cb.nativo = 1 order by cb.ncodigo").ExecuteReader())
        combo.DisplayMember = "cnome"
        combo.ValueMember = "ncodigo"
        combo.DataSource = tabela
        combo.SelectedIndex = -1
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' Or evaluates every condition, so any unpicked account or non-numeric amount stops
            ' here before CInt or CDec run.
            If Combo1.SelectedIndex < 0 Or Combo2.SelectedIndex < 0 Or Not IsNumeric(Text1.Text) Then
                MsgBox("Informe as contas e o valor!", MsgBoxStyle.Information, "Controle de lojas")
                Exit Sub
            End If
            ' The comparison is by account code, so two different accounts of the same bank pass
            ' this check.
            If CInt(Combo1.SelectedValue) = CInt(Combo2.SelectedValue) Then
                MsgBox("A conta de destino deve ser diferente da conta de origem!", MsgBoxStyle.Information, "Controle de lojas")
                Exit Sub
            End If

            ' The picker's date takes the current clock time: a picker on the 5th at 14:32 gives
            ' the 5th at 14:32, while ddata_prevista keeps only the date part.
            Dim data As Date = DTPicker1.Value.Date.Add(TimeOfDay.TimeOfDay)
            ' A note becomes " - note" after each entry's text, giving for example "Para Caixa -
            ' rent"; a blank note adds nothing.
            Dim obs As String = If(Trim(Text3.Text) = "", "", " - " & Trim(Text3.Text))
            ' The origin entry gets the code from nextId and the destination gets that code + 1,
            ' both carrying the same date, amount and document. For account 1, ncompensado is 1
            ' and ddata_compensacao is the entry date; for any other account they are 0 and null.
            conexao = getConexao()
            ' Both entries go in one statement, so the transfer is never left half done.
            criarComando(conexao, "insert into movimento_conta (ncodigo, nconta, ntipo_lancamento, ddata, nvalor, cnumero_docto, cobs, nfuncionario, ddata_prevista, ncompensado, ddata_compensacao) values " & _
                         "(@p0, @p1, (select ncodigo from tipo_lancamento where cdescricao = @p8 and ctipo = 'D'), @p3, @p4, @p5, @p6, @p7, cast(@p3 as date), case when @p1 = 1 then 1 else 0 end, case when @p1 = 1 then @p3 end), " & _
                         "(@p0 + 1, @p2, (select ncodigo from tipo_lancamento where cdescricao = @p8 and ctipo = 'C'), @p3, @p4, @p5, @p9, @p7, cast(@p3 as date), case when @p2 = 1 then 1 else 0 end, case when @p2 = 1 then @p3 end)", _
                         CInt(nextId("movimento_conta")), CInt(Combo1.SelectedValue), CInt(Combo2.SelectedValue), data, CDec(Text1.Text), Trim(Text2.Text), _
                         "Para " & Combo2.Text & obs, CInt(user.nCodigo), descricaoTipo, "De " & Combo1.Text & obs).ExecuteNonQuery()
            ' This is reached only after the insert succeeds; on an error, mostrarErro reports it
            ' and the form stays open with its values.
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

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        tratarTextBox(Text1, 2, eventArgs)
    End Sub

    Private Sub FrmTransferenciaContas_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmTransferenciaContas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            ' Both combos load over the one connection opened here, which the Finally closes even
            ' if loading fails.
            preencherCombo(Combo1, conexao)
            preencherCombo(Combo2, conexao)
            DTPicker1.Value = Today
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        ' This sits after the Try, so focus goes to the date even when loading the accounts
        ' failed.
        Me.ActiveControl = DTPicker1
    End Sub

End Class
