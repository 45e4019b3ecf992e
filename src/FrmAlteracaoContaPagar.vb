Imports System.Data.Common
''' <summary>
''' Changes the bill on FrmContasPagar's current row (code in cell 0, kind 'COMPRAS' or 'DIVERSO'
''' in cell 8, which picks conta_pagar_compra or conta_pagar_diverso): instalment, due date,
''' value, document type and number. The payables list is read again after saving.
''' </summary>
Public Class FrmAlteracaoContaPagar

    ''' <summary>
    ''' Set in Load to one of two literal names only. It is joined into the SQL because a table name
    ''' can't be passed as a parameter.
    ''' </summary>
    Private tabela As String
    Private codigo As Integer

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            conexao = getConexao()
            ' No selected document type is saved as NULL. SelectedValue is the ncodigo because of
            ' ValueMember. .Date drops the picker's time part.
            criarComando(conexao, "update " & tabela & " set cparcela = @p1, dvencimento = @p2, nvalor_parcela = @p3, ntipo_documento = @p4, cdocto = @p5 where ncodigo = @p0", _
                         codigo, Trim(Text2.Text), DTPicker1.Value.Date, CDec(Text3.Text), If(Combo1.SelectedIndex < 0, CObj(DBNull.Value), Combo1.SelectedValue), Trim(Text4.Text)).ExecuteNonQuery()
            conexao.Close()
            conexao = Nothing
            ' The payables list is reread before this form closes, so the changed row shows at
            ' once.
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

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        tratarTextBox(Text3, 2, eventArgs)
    End Sub

    Private Sub FrmAlteracaoContaPagar_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmAlteracaoContaPagar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Dim conexao As DbConnection = Nothing
        Try
            ' Any kind other than "DIVERSO" is treated as a purchase bill.
            If FrmContasPagar.Grid1.CurrentRow.Cells(8).Value.ToString = "DIVERSO" Then
                tabela = "conta_pagar_diverso"
            Else
                tabela = "conta_pagar_compra"
            End If
            codigo = CInt(FrmContasPagar.Grid1.CurrentRow.Cells(0).Value)
            ' The description shown in Text1 comes from the grid cell and is not read from the
            ' table.
            Text1.Text = FrmContasPagar.Grid1.CurrentRow.Cells(1).Value.ToString
            conexao = getConexao()
            Dim tipos As New DataTable
            tipos.Load(criarComando(conexao, "select ncodigo, cdescricao from tipo_documento order by cdescricao").ExecuteReader())
            Combo1.DisplayMember = "cdescricao"
            Combo1.ValueMember = "ncodigo"
            Combo1.DataSource = tipos
            ' Reset after binding so no type is selected until the row supplies one. A NULL type
            ' stays unselected and is saved again as NULL.
            Combo1.SelectedIndex = -1

            Dim reader As DbDataReader = criarComando(conexao, "select * from " & tabela & " where ncodigo = @p0", codigo).ExecuteReader()
            If reader.Read() Then
                Text2.Text = reader("cparcela").ToString
                ' When the due date is NULL, the picker keeps its current value, and that value is
                ' what gets saved.
                If Not IsDBNull(reader("dvencimento")) Then DTPicker1.Value = CDate(reader("dvencimento"))
                ' Two decimals without a currency sign, a form that CDec reads back in
                ' CmdOk_Click.
                Text3.Text = FormatNumber(reader("nvalor_parcela"), 2)
                If Not IsDBNull(reader("ntipo_documento")) Then Combo1.SelectedValue = reader("ntipo_documento")
                Text4.Text = reader("cdocto").ToString
            End If
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
