Imports System.Data.Common
Public Class FrmLevantamentoDeCusto

    ' Cost survey of goods: each piece read (by its identification or picked in the product search)
    ' becomes a row of Grid1 with its code, description and cost price, and the count and total
    ' cost of the rows are shown below. relatorioLevantamentoCusto prints Grid1: cell 0 holds the
    ' piece code, the first blank one ends the list, and cell 2 is summed with CDbl.

    Private Const linhasGrid As Integer = 15
    Private quantidade As Integer                   ' rows filled at the top of the grid

    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        criarLinhasBranco(Grid1, linhasGrid)
    End Sub

    ''' <summary>
    ''' Adds the piece whose code is given to the grid, below the pieces already read.
    ''' </summary>
    Private Sub incluirPeca(ByVal codigoPeca As String)
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select pc.ncodigo, p.cmodelo, pc.ctamanho, pc.ccor, pc.npreco_custo" &
                " from peca pc join produto p on p.ncodigo = pc.nproduto where pc.ncodigo = @p0", CInt(codigoPeca)).ExecuteReader()
            If reader.Read Then
                Grid1.Rows.Insert(quantidade, reader("ncodigo").ToString,
                    reader("cmodelo").ToString & " \ " & reader("ctamanho").ToString & " \ " & reader("ccor").ToString,
                    FormatNumber(reader("npreco_custo"), 2))
                quantidade += 1
                ' The inserted row takes the place of a blank one while blank rows remain.
                If Grid1.Rows.Count > linhasGrid Then
                    If Grid1.Rows(Grid1.Rows.Count - 1).Cells(0).Value.ToString = "" Then Grid1.Rows.RemoveAt(Grid1.Rows.Count - 1)
                End If
                selecionarLinhaGrid(Grid1, quantidade - 1)
            End If
            reader.Close()

            totalizar()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub totalizar()
        Dim total As Double = 0
        For ni As Integer = 0 To quantidade - 1
            total += CDbl(Grid1.Rows(ni).Cells(2).Value)
        Next
        Text1.Text = quantidade.ToString
        Text2.Text = FormatCurrency(total, 2)
    End Sub

    Private Sub chamarBuscaProduto()
        FrmConsultaProduto.bChamadaDoCadastro = False
        FrmConsultaProduto.ShowDialog()
        FrmConsultaProduto.Dispose()

        If Not cRetorno = "cancelada" Then
            incluirPeca(cRetorno)
        End If
        Text13.Focus()
    End Sub

    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        chamarBuscaProduto()
    End Sub

    ' Takes the selected piece off the survey.
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        If Grid1.CurrentRow Is Nothing OrElse Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        Grid1.Rows.RemoveAt(Grid1.CurrentRow.Index)
        quantidade -= 1
        criarLinhasBranco(Grid1, linhasGrid)
        totalizar()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            relatorioLevantamentoCusto(Me)
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmLevantamentoDeCusto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLevantamentoDeCusto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        quantidade = 0
        formata_Grid()
        totalizar()
        Me.ActiveControl = Text13
    End Sub

    Private Sub Text13_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text13.KeyDown
        ' 123 is F12.
        If eventArgs.KeyCode = 123 Then
            chamarBuscaProduto()
        End If
    End Sub

    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Marking Enter as handled stops it from reaching the box.
            eventArgs.Handled = True
            If Text13.Text = "" Then Exit Sub

            cRetorno = localizarPecaGeral(Text13.Text)

            ' An empty result means not found and keeps the user in the field. "cancelada" does
            ' nothing.
            If cRetorno = "" Then
                msgReg(Text13)
            ElseIf Not cRetorno = "cancelada" Then
                incluirPeca(cRetorno)
                Text13.Text = ""
            End If
        ElseIf KeyAscii = 39 Then
            ' Character 39 is the apostrophe, and it is discarded in the identification field.
            eventArgs.Handled = True
        End If
    End Sub

    ' Form-level key preview is off while in the identification field, so tratarTeclas does not
    ' turn its Enter into a Tab.
    Private Sub Text13Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text13.Enter
        Me.KeyPreview = False
    End Sub

    Private Sub Text13Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text13.Leave
        Me.KeyPreview = True
    End Sub

End Class
