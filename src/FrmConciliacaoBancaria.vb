Imports System.Data.Common
''' <summary>
''' Bank reconciliation: lists the entries of one account in a period as movimento_de_conta gathers
''' them (its own entries and the bills paid from it, whose cheques wait there), lets the selected ones
''' be marked as cleared on a date or returned to pending, each in its own table, and prints the
''' list (relatorioConciliacaoBancaria reads DTPicker1, DTPicker2, Text4, Combo2 and Grid1).
''' </summary>
Public Class FrmConciliacaoBancaria

    ' Account chosen through FrmConsulta; Text4 shows its bank and number.
    Private codigoConta As Integer = 0

    ' The table of each origin of movimento_de_conta; a row's Tag holds its origin.
    Private ReadOnly tabelas As New Dictionary(Of String, String) From {{"L", "movimento_conta"}, {"C", "baixa_conta_pagar_compra"}, {"P", "baixa_conta_pagar_diverso"}}


    ''' <summary>
    ''' Columns: 0 code, 1 cleared, 2 description, 3 entry date, 4 clearing date, 5 value, 6 Crédito
    ''' or Débito, 7 document, 8 remarks, 9 expected clearing date. The report prints all but 0, 1
    ''' and 8 and stops at the first row with an empty code.
    ''' </summary>
    Private Sub formata_Grid()
        Dim larguras() As Integer = {50, 45, 160, 78, 85, 85, 58, 70, 120, 78}
        For ni As Integer = 0 To larguras.Length - 1
            Grid1.Columns(ni).Width = larguras(ni)
            Grid1.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            If ni <> 2 And ni <> 8 Then Grid1.Columns(ni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 14)
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            Grid1.Rows.Clear()
            conexao = getConexao()

            Dim sql As String = "select * from movimento_de_conta where origem in ('L', 'C', 'P') and conta_do_lancamento = @p0 " & _
                                "and cast(data_do_lancamento as date) between @p1 and @p2"
            If Combo2.SelectedIndex = 1 Then sql &= " and situacao_lancamento <> 0"
            If Combo2.SelectedIndex = 2 Then sql &= " and situacao_lancamento = 0"
            sql &= " order by data_do_lancamento, codigo"

            Dim reader As DbDataReader = criarComando(conexao, sql, codigoConta, DTPicker1.Value.Date, DTPicker2.Value.Date).ExecuteReader()
            While reader.Read
                Dim linha As Integer = Grid1.Rows.Add(reader("codigo").ToString, If(CInt(reader("situacao_lancamento")) <> 0, "Sim", "Não"), reader("descricao_lancamento").ToString, _
                               formatarData(reader("data_do_lancamento").ToString), formatarData(reader("data_de_compensacao").ToString), FormatCurrency(reader("valor_lancamento"), 2), _
                               If(reader("natureza_lancamento").ToString = "C", "Crédito", "Débito"), reader("numero_documento").ToString, reader("observacao").ToString, _
                               formatarData(reader("data_prevista").ToString))
                Grid1.Rows(linha).Tag = reader("origem").ToString
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 14)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the statement for every selected entry in the entry's table ({0}); @p0 is the entry's
    ''' code. The list is then read again.
    ''' </summary>
    Private Sub alterarSelecionados(ByVal sql As String, ByVal ParamArray valores() As Object)
        Dim conexao As DbConnection = Nothing
        Try
            If Not possuiPermissao("Financeiros", "Alterar conciliação") Then Exit Sub
            conexao = getConexao()
            For Each linha As DataGridViewRow In Grid1.SelectedRows
                If linha.Cells(0).Value.ToString <> "" Then
                    Dim parametros As New List(Of Object)
                    parametros.Add(CInt(linha.Cells(0).Value))
                    parametros.AddRange(valores)
                    criarComando(conexao, String.Format(sql, tabelas(CStr(linha.Tag))), parametros.ToArray()).ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        mostra_dados()
    End Sub

    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        FrmConsulta.cTipoConsulta = "Contas"
        FrmConsulta.ShowDialog()
        FrmConsulta.Dispose()
        If nRetorno <> 0 Then
            codigoConta = nRetorno
            Text4.Text = cRetorno
            mostra_dados()
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        mostra_dados()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        alterarSelecionados("update {0} set ncompensado = 1, ddata_compensacao = @p1 where ncodigo = @p0", DTPicker3.Value.Date)
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        alterarSelecionados("update {0} set ncompensado = 0, ddata_compensacao = null where ncodigo = @p0")
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Try
            relatorioConciliacaoBancaria(Me)
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmConciliacaoBancaria_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmConciliacaoBancaria_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Combo2.Items.AddRange(New String() {"Todos", "Compensados", "Não compensados"})
        Combo2.SelectedIndex = 2
        ' The current month up to today.
        DTPicker1.Value = New Date(Today.Year, Today.Month, 1)
        DTPicker2.Value = Today
        DTPicker3.Value = Today
        formata_Grid()
        Me.ActiveControl = Command5
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Marking Enter handled keeps the grid from moving to the next row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

End Class
