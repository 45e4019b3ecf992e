Imports System.Data.Common
''' <summary>
''' Lists the clients' cheques (view_cheque_pre_cliente) expected in a period, by situation and
''' client name, and marks the selected pending ones as cleared (ncompensado 2) on a date, which
''' is how the cash closing finds them.
''' </summary>
Public Class FrmLocalizaChequePreCliente


    ''' <summary>
    ''' Sets the widths of the nine columns. Columns 1, 3 and 8 (name, bank and observation) keep
    ''' the default alignment, the others are centred, and the value column 4 is then set to the
    ''' right.
    ''' </summary>
    Private Sub formata_Grid()
        Dim larguras() As Integer = {55, 160, 70, 90, 80, 80, 75, 95, 85}
        For ni As Integer = 0 To larguras.Length - 1
            Grid1.Columns(ni).Width = larguras(ni)
            Grid1.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            If ni <> 1 And ni <> 3 And ni <> 8 Then Grid1.Columns(ni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, 14)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call, then pads it with blank rows.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            Grid1.Rows.Clear()
            conexao = getConexao()
            ' The period includes both ends. ilike matches the typed text anywhere in the name,
            ' ignoring case, and a blank Text1 gives "%%", which matches every non-null name.
            Dim sql As String = "select * from view_cheque_pre_cliente where data_prevista between @p0 and @p1 and nome_cliente ilike @p2"
            ' Index 0 adds no filter, 1 keeps only pending cheques, and 2 keeps every non-zero
            ' situation.
            If Combo1.SelectedIndex = 1 Then sql &= " and compensado = 0"
            If Combo1.SelectedIndex = 2 Then sql &= " and compensado <> 0"
            sql &= " order by data_prevista, nome_cliente"
            Dim reader As DbDataReader = criarComando(conexao, sql, DTPicker1.Value.Date, DTPicker2.Value.Date, "%" & Trim(Text1.Text) & "%").ExecuteReader()
            While reader.Read
                ' The code must stay in column 0, because Command3_Click reads it there and uses
                ' an empty code to tell padding rows apart.
                Grid1.Rows.Add(reader("codigo").ToString, reader("nome_cliente").ToString, reader("numero_cheque").ToString, reader("banco").ToString, _
                               FormatNumber(reader("valor_cheque"), 2), formatarData(reader("data_baixa").ToString), formatarData(reader("data_prevista").ToString), _
                               formatarData(reader("data_compensacao").ToString), reader("observacao").ToString)
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 14)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        mostra_dados()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each selected row is updated by its own statement. If one fails, the rows before it stay
    ''' saved, and the refresh at the end shows what was actually written.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not possuiPermissao("Financeiros", "Alterar conciliação") Then Exit Sub
            conexao = getConexao()
            ' Cheques already cleared keep their clearing date.
            For Each linha As DataGridViewRow In Grid1.SelectedRows
                If linha.Cells(0).Value.ToString <> "" Then
                    ' The grid code is the ncodigo of baixa_conta_receber, and the clearing date
                    ' is taken from DTPicker3.
                    criarComando(conexao, "update baixa_conta_receber set ncompensado = 2, ddata_compensacao = @p1 where ncodigo = @p0 and ncompensado = 0", _
                                 CInt(linha.Cells(0).Value), DTPicker3.Value.Date).ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        ' Runs even after an error or a refused permission, so the grid always reflects the
        ' database.
        mostra_dados()
    End Sub

    Private Sub FrmLocalizaChequePreCliente_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLocalizaChequePreCliente_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Combo1.Items.Clear()
        Combo1.Items.AddRange(New String() {"Todos", "Não compensados", "Compensados"})
        Combo1.SelectedIndex = 1
        ' Pending cheques expected up to the end of next month.
        DTPicker1.Value = New Date(Today.Year, Today.Month, 1).AddMonths(-1)
        ' Any day in the third month gives a range from the first day of the second month to the
        ' last day of the fourth: the first day of the third month, plus two months, minus one
        ' day.
        DTPicker2.Value = New Date(Today.Year, Today.Month, 1).AddMonths(2).AddDays(-1)
        ' Default clearing date used by Command3_Click.
        DTPicker3.Value = Today
        formata_Grid()
        mostra_dados()
        Me.ActiveControl = Text1
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Marking Enter handled keeps the grid from moving to the next row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

End Class
