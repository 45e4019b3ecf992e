Imports System.Data.Common
''' <summary>
''' A cash or bank entry (movimento_conta). binclusao True inserts a new entry; False shows the
''' entry whose code is in codigo (FrmLocalizaLanctoCaixa hands it in) to change or delete it.
''' </summary>
Public Class FrmLanctoCaixa

    ''' <summary>
    ''' Must be set before ShowDialog. Load uses it to hide CmdExcluir and to build the account
    ''' query, and CmdOk_Click uses it to choose between insert and update.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Read with CInt by mostra_dados, the account query, the update and the delete whenever
    ''' binclusao is False.
    ''' </summary>
    Public codigo As String

    ' Time of day of the entry being changed, kept when only its date is changed.
    Private horaLancamento As TimeSpan


    ''' <summary>
    ''' Binds combo to the rows of sql, which must return ncodigo and cnome, so that SelectedValue
    ''' can later be set and read as the ncodigo.
    ''' </summary>
    Private Sub preencherCombo(ByVal combo As ComboBox, ByVal conexao As DbConnection, ByVal sql As String, ByVal ParamArray valores() As Object)
        Dim tabela As New DataTable
        tabela.Load(criarComando(conexao, sql, valores).ExecuteReader())
        combo.DisplayMember = "cnome"
        combo.ValueMember = "ncodigo"
        combo.DataSource = tabela
    End Sub

    ''' <summary>
    ''' Uses the connection opened by Load. The stored timestamp is split: the picker gets the date
    ''' and horaLancamento keeps the time, which CmdOk_Click adds back.
    ''' </summary>
    Private Sub mostra_dados(ByVal conexao As DbConnection)
        Dim reader As DbDataReader = criarComando(conexao, "select * from movimento_conta where ncodigo = @p0", CInt(codigo)).ExecuteReader()
        If reader.Read() Then
            Text1.Text = reader("ncodigo").ToString
            ' This match succeeds even for an inactive account, because Load's query also lists
            ' the account of the entry being changed.
            Combo1.SelectedValue = reader("nconta")
            Combo2.SelectedValue = reader("ntipo_lancamento")
            DTPicker1.Value = CDate(reader("ddata")).Date
            horaLancamento = CDate(reader("ddata")).TimeOfDay
            Text2.Text = FormatNumber(reader("nvalor"), 2)
            Text3.Text = reader("cnumero_docto").ToString
            Text4.Text = reader("cobs").ToString
        End If
        reader.Close()
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            If Combo1.SelectedIndex < 0 Or Combo2.SelectedIndex < 0 Or Not IsNumeric(Text2.Text) Then
                MsgBox("Informe a conta, o tipo de lançamento e o valor!", MsgBoxStyle.Information, "Controle de lojas")
                Exit Sub
            End If
            ' Only changes to an existing entry need this permission; new entries skip the check.
            If Not binclusao AndAlso Not possuiPermissao("Financeiros", "Incluir lançamento de caixa e conta") Then Exit Sub

            ' An entry made at 14:35 on day 10 and moved to day 12 is saved as day 12 at 14:35. A
            ' new entry uses the time at which the form loaded.
            Dim data As Date = DTPicker1.Value.Date.Add(horaLancamento)
            ' In the update, nconta inside the case expressions is the stored value before the
            ' change, because SQL evaluates SET against the old row. So moving from bank 3 to bank
            ' 5 keeps ncompensado and its date, moving into the cash clears the entry at the new
            ' date, and moving out of the cash resets it to 0 with a null date.
            conexao = getConexao()
            ' Cash (account 1) entries count in the cash at once, so they go in cleared on their
            ' date; bank entries wait for the bank reconciliation.
            If binclusao Then
                ' @p3 is used for ddata, for ddata_prevista as a plain date and, for the cash
                ' only, for ddata_compensacao. For other accounts the case has no else branch, so
                ' the compensation date is null.
                criarComando(conexao, "insert into movimento_conta (ncodigo, nconta, ntipo_lancamento, ddata, nvalor, cnumero_docto, cobs, nfuncionario, ddata_prevista, ncompensado, ddata_compensacao) " & _
                             "values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, cast(@p3 as date), case when @p1 = 1 then 1 else 0 end, case when @p1 = 1 then @p3 end)", _
                             CInt(nextId("movimento_conta")), CInt(Combo1.SelectedValue), CInt(Combo2.SelectedValue), data, CDec(Text2.Text), Trim(Text3.Text), Trim(Text4.Text), CInt(user.nCodigo)).ExecuteNonQuery()
            Else
                ' Moving an entry into the cash clears it; moving it out of the cash makes it
                ' pending again.
                criarComando(conexao, "update movimento_conta set nconta = @p1, ntipo_lancamento = @p2, ddata = @p3, nvalor = @p4, cnumero_docto = @p5, cobs = @p6, " & _
                             "ncompensado = case when @p1 = 1 then 1 when nconta = 1 then 0 else ncompensado end, " & _
                             "ddata_compensacao = case when @p1 = 1 then @p3 when nconta = 1 then null else ddata_compensacao end where ncodigo = @p0", _
                             CInt(codigo), CInt(Combo1.SelectedValue), CInt(Combo2.SelectedValue), data, CDec(Text2.Text), Trim(Text3.Text), Trim(Text4.Text)).ExecuteNonQuery()
            End If
            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Needs the same permission as a change, and nothing is deleted when exclui returns False.
    ''' </summary>
    Private Sub CmdExcluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExcluir.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not possuiPermissao("Financeiros", "Incluir lançamento de caixa e conta") Then Exit Sub
            If Not exclui() Then Exit Sub
            conexao = getConexao()
            criarComando(conexao, "delete from movimento_conta where ncodigo = @p0", CInt(codigo)).ExecuteNonQuery()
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

    Private Sub FrmLanctoCaixa_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLanctoCaixa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Dim conexao As DbConnection = Nothing
        Try
            ' One connection serves both combos and mostra_dados, and Finally closes it.
            conexao = getConexao()
            ' Active accounts, plus the one of the entry being changed; account 1 is the cash.
            preencherCombo(Combo1, conexao, "select cb.ncodigo, case when cb.ncodigo = 1 then 'Caixa' else b.cnome || ' - ' || cb.cnumero_conta end as cnome " & _
                           "from conta_bancaria cb, banco b where cb.nbanco = b.ncodigo and (cb.nativo = 1 or cb.ncodigo in (select nconta from movimento_conta where ncodigo = @p0)) order by cb.ncodigo", _
                           If(binclusao, 0, CInt(codigo)))
            ' Every ctipo other than 'C' is shown as Débito.
            preencherCombo(Combo2, conexao, "select ncodigo, cdescricao || ' - ' || case ctipo when 'C' then 'Crédito' else 'Débito' end as cnome from tipo_lancamento order by cdescricao")
            CmdExcluir.Visible = Not binclusao
            If binclusao Then
                Text1.Text = nextId("movimento_conta")
                ' A new entry starts on the cash with no type chosen, so CmdOk_Click requires the
                ' user to pick one.
                Combo1.SelectedValue = 1
                Combo2.SelectedIndex = -1
                DTPicker1.Value = Today
                ' Keeps the current time of day, which CmdOk_Click adds to whatever date is
                ' picked.
                horaLancamento = TimeOfDay.TimeOfDay
            Else
                mostra_dados(conexao)
            End If
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        Me.ActiveControl = Combo2
    End Sub

End Class
