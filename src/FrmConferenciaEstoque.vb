Imports System.Data.Common
Public Class FrmConferenciaEstoque

    ' Stock count. On inclusion each piece read adds one to its counted quantity in Grid1; Gravar
    ' stores the count (conferencia_estoque, with the logged user as conferente) and one
    ' peca_conferencia_estoque row per piece with the counted quantity and the one expected in the
    ' store (stock less the pieces out on conditional). Pieces expected but never read are stored
    ' with 0 counted, so view_conferencia_estoque and relatorioInconsistenciaConferenciaEstoque
    ' show what is missing as well as what is over. With binclusao False the count whose code is
    ' in codigo is shown for viewing and its inconsistencies can be printed.

    ''' <summary>True for a new count; False shows the count whose code is in codigo.</summary>
    Public binclusao As Boolean
    ''' <summary>Code of the count shown when binclusao is False.</summary>
    Public codigo As String

    Private Const linhasGrid As Integer = 14


    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The expected quantity is kept out of sight while counting.
        Grid1.Columns(4).Visible = Not binclusao
        criarLinhasBranco(Grid1, linhasGrid)
    End Sub

    ''' <summary>Rows holding pieces, at the top of the grid.</summary>
    Private Function quantidadeLinhas() As Integer
        Dim ni As Integer = 0
        While ni < Grid1.Rows.Count AndAlso Grid1.Rows(ni).Cells(0).Value.ToString <> ""
            ni += 1
        End While
        Return ni
    End Function

    Private Sub totalizar()
        Dim total As Integer = 0
        For ni As Integer = 0 To quantidadeLinhas() - 1
            total += CInt(Grid1.Rows(ni).Cells(3).Value)
        Next
        Text1.Text = total.ToString
    End Sub

    ''' <summary>Counts one more of the piece whose code is given.</summary>
    Private Sub contarPeca(ByVal codigoPeca As String)
        Dim conexao As DbConnection = Nothing
        Try
            Dim linhas As Integer = quantidadeLinhas()
            For ni As Integer = 0 To linhas - 1
                If Grid1.Rows(ni).Cells(0).Value.ToString = codigoPeca Then
                    Grid1.Rows(ni).Cells(3).Value = (CInt(Grid1.Rows(ni).Cells(3).Value) + 1).ToString
                    selecionarLinhaGrid(Grid1, ni)
                    totalizar()
                    Exit Sub
                End If
            Next

            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select pc.ncodigo, pc.cidentificacao, p.cmodelo, pc.ctamanho, pc.ccor" &
                " from peca pc join produto p on p.ncodigo = pc.nproduto where pc.ncodigo = @p0", CInt(codigoPeca)).ExecuteReader()
            If reader.Read Then
                Grid1.Rows.Insert(linhas, reader("ncodigo").ToString, reader("cidentificacao").ToString,
                    reader("cmodelo").ToString & " \ " & reader("ctamanho").ToString & " \ " & reader("ccor").ToString, "1", "")
                ' The new row takes the place of a blank one while blank rows remain.
                If Grid1.Rows.Count > linhasGrid AndAlso Grid1.Rows(Grid1.Rows.Count - 1).Cells(0).Value.ToString = "" Then
                    Grid1.Rows.RemoveAt(Grid1.Rows.Count - 1)
                End If
                selecionarLinhaGrid(Grid1, linhas)
            End If
            reader.Close()
            totalizar()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select c.ncodigo, c.ddata, f.cnome from conferencia_estoque c" &
                " left join funcionario f on f.ncodigo = c.nfuncionario where c.ncodigo = @p0", CInt(codigo)).ExecuteReader()
            reader.Read()
            Text4.Text = reader("ncodigo").ToString
            DTPicker1.Value = CDate(reader("ddata"))
            Text2.Text = reader("cnome").ToString
            reader.Close()

            Grid1.Rows.Clear()
            reader = criarComando(conexao, "select pc.ncodigo, pc.cidentificacao, p.cmodelo, pc.ctamanho, pc.ccor, pce.nqtde_registrada, pce.nqtde_esperada" &
                " from peca_conferencia_estoque pce join peca pc on pc.ncodigo = pce.npeca join produto p on p.ncodigo = pc.nproduto" &
                " where pce.nconferencia_estoque = @p0 order by p.cmodelo, pc.ctamanho, pc.ccor", CInt(codigo)).ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(reader("ncodigo").ToString, reader("cidentificacao").ToString,
                    reader("cmodelo").ToString & " \ " & reader("ctamanho").ToString & " \ " & reader("ccor").ToString,
                    CInt(reader("nqtde_registrada")).ToString, CInt(reader("nqtde_esperada")).ToString)
            End While
            reader.Close()
            criarLinhasBranco(Grid1, linhasGrid)
            totalizar()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If quantidadeLinhas() = 0 Then
                MsgBox("Nenhuma peça foi conferida!", MsgBoxStyle.Information, "Controle de lojas")
                Exit Sub
            End If

            Dim codigoConferencia As Integer = CInt(nextId("conferencia_estoque"))

            conexao = getConexao()
            Dim transacao As DbTransaction = conexao.BeginTransaction()

            Dim comando As DbCommand = criarComando(conexao, "insert into conferencia_estoque (ncodigo, ddata, nfuncionario) values (@p0, @p1, @p2)",
                codigoConferencia, DTPicker1.Value.Date, user.nCodigo)
            comando.Transaction = transacao
            comando.ExecuteNonQuery()

            ' Expected is what should be in the store: the stock less the pieces out on conditional.
            For ni As Integer = 0 To quantidadeLinhas() - 1
                comando = criarComando(conexao, "insert into peca_conferencia_estoque (ncodigo, nconferencia_estoque, npeca, nqtde_registrada, nqtde_esperada)" &
                    " select (select coalesce(max(ncodigo), 0) + 1 from peca_conferencia_estoque), @p0, pc.ncodigo, @p1, pc.nqtde_atual - pc.nconsignacao" &
                    " from peca pc where pc.ncodigo = @p2",
                    codigoConferencia, CInt(Grid1.Rows(ni).Cells(3).Value), CInt(Grid1.Rows(ni).Cells(0).Value))
                comando.Transaction = transacao
                comando.ExecuteNonQuery()
            Next

            ' Pieces expected in the store that were not read are counted as 0.
            comando = criarComando(conexao, "insert into peca_conferencia_estoque (ncodigo, nconferencia_estoque, npeca, nqtde_registrada, nqtde_esperada)" &
                " select (select coalesce(max(ncodigo), 0) from peca_conferencia_estoque) + row_number() over (order by pc.ncodigo), @p0, pc.ncodigo, 0, pc.nqtde_atual - pc.nconsignacao" &
                " from peca pc where pc.nqtde_atual - pc.nconsignacao > 0" &
                " and not exists (select 1 from peca_conferencia_estoque x where x.nconferencia_estoque = @p0 and x.npeca = pc.ncodigo)",
                codigoConferencia)
            comando.Transaction = transacao
            comando.ExecuteNonQuery()

            transacao.Commit()
            conexao.Close()
            conexao = Nothing

            If MsgBox("Conferência gravada! Deseja imprimir as inconsistências no estoque?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                relatorioInconsistenciaConferenciaEstoque(codigoConferencia.ToString)
            End If
            Me.Close()
        Catch ex As Exception
            ' Closing the connection in Finally drops the uncommitted transaction.
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        relatorioInconsistenciaConferenciaEstoque(codigo)
    End Sub

    Private Sub chamarBuscaProduto()
        FrmConsultaProduto.bChamadaDoCadastro = False
        FrmConsultaProduto.ShowDialog()
        FrmConsultaProduto.Dispose()

        If Not cRetorno = "cancelada" Then
            contarPeca(cRetorno)
        End If
        Text13.Focus()
    End Sub

    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        chamarBuscaProduto()
    End Sub

    ' Takes one off the counted quantity of the selected piece, and the row out at zero.
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        Dim qtde As Integer = CInt(Grid1.CurrentRow.Cells(3).Value) - 1
        If qtde > 0 Then
            Grid1.CurrentRow.Cells(3).Value = qtde.ToString
        Else
            Grid1.Rows.RemoveAt(Grid1.CurrentRow.Index)
            criarLinhasBranco(Grid1, linhasGrid)
        End If
        totalizar()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmConferenciaEstoque_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmConferenciaEstoque_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()

        If binclusao Then
            Text4.Text = nextId("conferencia_estoque")
            DTPicker1.Value = Today
            Text2.Text = user.cNome
            totalizar()
            Me.ActiveControl = Text13
        Else
            mostra_dados()
            ' A stored count is only viewed.
            DTPicker1.Enabled = False
            Text13.Enabled = False
            Command10.Enabled = False
            Command3.Visible = False
            CmdOk.Visible = False
        End If
        Command1.Visible = Not binclusao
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
                contarPeca(cRetorno)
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
