Imports System.Data.Common
Public Class FrmConsultaClassificacao

    ''' <summary>
    ''' The subgroup chosen with Aceitar, read by the caller before it disposes the form. The code
    ''' stays 0 when the form is closed without a choice.
    ''' </summary>
    Public nCodigoSubGrupo As Integer
    Public cNomeSubGrupo As String


    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).Width = 67
        Grid1.Columns(1).Width = 180
        Grid1.Columns(2).Width = 143
        criarLinhasBranco(Grid1, 11)
    End Sub

    ''' <summary>
    ''' Lists the subgroups whose description, or whose group's description, contains the text
    ''' typed in Text1, keeping the selected position.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            Dim linha As Integer = If(Grid1.CurrentRow Is Nothing, 0, Grid1.CurrentRow.Index)
            Grid1.Rows.Clear()

            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select subgrupo.ncodigo, subgrupo.cdescricao, grupo.cdescricao as grupo from subgrupo join grupo on grupo.ncodigo = subgrupo.ngrupo" &
                " where subgrupo.cdescricao ilike @p0 or grupo.cdescricao ilike @p0 order by grupo.cdescricao, subgrupo.cdescricao", "%" & Trim(Text1.Text) & "%").ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(reader("ncodigo").ToString, reader("cdescricao").ToString, reader("grupo").ToString)
            End While
            reader.Close()

            criarLinhasBranco(Grid1, 11)
            selecionarLinhaGrid(Grid1, linha)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        selecionarGrid()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub selecionarGrid()
        ' Rows whose code is empty are ignored and the form stays open.
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        nCodigoSubGrupo = CInt(Grid1.CurrentRow.Cells(0).Value)
        cNomeSubGrupo = Grid1.CurrentRow.Cells(1).Value.ToString
        Me.Close()
    End Sub

    Private Sub FrmConsultaClassificacao_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmConsultaClassificacao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        mostra_dados()
        Me.ActiveControl = Text1
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        mostra_dados()
    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        selecionarGrid()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Enter chooses the current row; marking it handled keeps the grid from moving first.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            selecionarGrid()
        End If
    End Sub

End Class
