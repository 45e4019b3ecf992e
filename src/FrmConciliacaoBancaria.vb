Imports System.Data.Common
''' <summary>
''' Bank reconciliation: lists the movimento_conta entries of one account in a period, lets the
''' selected ones be marked as cleared on a date or returned to pending, and prints the list
''' (relatorioConciliacaoBancaria reads DTPicker1, DTPicker2, Text4, Combo2 and Grid1).
''' </summary>
Public Class FrmConciliacaoBancaria

    ' Account chosen through FrmConsulta; Text4 shows its bank and number.
    Private codigoConta As Integer = 0


    ''' <summary>
    ''' Columns: 0 code, 1 cleared, 2 entry type, 3 entry date, 4 clearing date, 5 value, 6 Crédito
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

            Dim sql As String = "select m.ncodigo, m.ncompensado, t.cdescricao, m.ddata, m.ddata_compensacao, m.nvalor, t.ctipo, m.cnumero_docto, m.cobs, m.ddata_prevista " & _
                                "from movimento_conta m, tipo_lancamento t where m.ntipo_lancamento = t.ncodigo and m.nconta = @p0 " & _
                                "and cast(m.ddata as date) between @p1 and @p2"
            If Combo2.SelectedIndex = 1 Then sql &= " and m.ncompensado <> 0"
            If Combo2.SelectedIndex = 2 Then sql &= " and m.ncompensado = 0"
            sql &= " order by m.ddata, m.ncodigo"

            Dim reader As DbDataReader = criarComando(conexao, sql, codigoConta, DTPicker1.Value.Date, DTPicker2.Value.Date).ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(reader("ncodigo").ToString, If(CInt(reader("ncompensado")) <> 0, "Sim", "Não"), reader("cdescricao").ToString, _
                               formatarData(reader("ddata").ToString), formatarData(reader("ddata_compensacao").ToString), FormatCurrency(reader("nvalor"), 2), _
                               If(reader("ctipo").ToString = "C", "Crédito", "Débito"), reader("cnumero_docto").ToString, reader("cobs").ToString, _
                               formatarData(reader("ddata_prevista").ToString))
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
    ''' Runs the statement for every selected entry; @p0 is the entry's code. The list is then read
    ''' again.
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
                    criarComando(conexao, sql, parametros.ToArray()).ExecuteNonQuery()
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
        FrmConsulta.cTipoConsula = "Contas"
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
        alterarSelecionados("update movimento_conta set ncompensado = 1, ddata_compensacao = @p1 where ncodigo = @p0", DTPicker3.Value.Date)
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        alterarSelecionados("update movimento_conta set ncompensado = 0, ddata_compensacao = null where ncodigo = @p0")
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
