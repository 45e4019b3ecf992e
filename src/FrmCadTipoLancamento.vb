Imports System.Data.Common
Public Class FrmCadTipoLancamento

    ''' <summary>
    ''' True inserts a new entry type; False edits the one whose code is in codigo
    ''' (FrmConsultaTipoLancamento hands it in). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo As String


    ''' <summary>
    ''' Fills the expense classifications, under which the financial reports total the debits of
    ''' this type; the blank first item stores an entry type without one.
    ''' </summary>
    Private Sub preencherClassificacoes(ByVal conexao As DbConnection)
        Dim tabela As New DataTable
        tabela.Load(criarComando(conexao, "select ncodigo, cnome from classificacao union all select null, '' order by cnome").ExecuteReader())
        Combo2.DisplayMember = "cnome"
        Combo2.ValueMember = "ncodigo"
        Combo2.DataSource = tabela
    End Sub

    Private Sub mostra_dados(ByVal conexao As DbConnection)
        Dim reader As DbDataReader = criarComando(conexao, "select * from tipo_lancamento where ncodigo = @p0", CInt(codigo)).ExecuteReader()
        If reader.Read() Then
            Text1.Text = reader("ncodigo").ToString
            Text2.Text = reader("cdescricao").ToString
            Combo1.SelectedIndex = If(reader("ctipo").ToString = "C", 0, 1)
            If IsDBNull(reader("nclassificacao")) Then
                Combo2.SelectedIndex = 0
            Else
                Combo2.SelectedValue = reader("nclassificacao")
            End If
        End If
        reader.Close()
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' No permission of its own is seeded for editing an entry type, so an edit asks for
            ' the one that lets the user register them.
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Cadastrar tipo de lançamento") Then Exit Sub

            ' Kept in proper case, which is how FrmConsulta searches for it.
            Dim descricao As String = StrConv(Trim(Text2.Text), vbProperCase)
            Dim tipo As String = If(Combo1.SelectedIndex = 0, "C", "D")
            If binclusao Then
                Dim novoCodigo As Integer = CInt(nextId("tipo_lancamento"))
                conexao = getConexao()
                criarComando(conexao, "insert into tipo_lancamento (ncodigo, cdescricao, ctipo, nclassificacao) values (@p0, @p1, @p2, @p3)", _
                             novoCodigo, descricao, tipo, Combo2.SelectedValue).ExecuteNonQuery()
            Else
                conexao = getConexao()
                criarComando(conexao, "update tipo_lancamento set cdescricao = @p1, ctipo = @p2, nclassificacao = @p3 where ncodigo = @p0", _
                             CInt(codigo), descricao, tipo, Combo2.SelectedValue).ExecuteNonQuery()
            End If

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

    Private Sub FrmCadTipoLancamento_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadTipoLancamento_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            preencherClassificacoes(conexao)
            If binclusao Then
                ' A new type starts as a debit, the table's default.
                Text1.Text = nextId("tipo_lancamento")
                Combo1.SelectedIndex = 1
                Combo2.SelectedIndex = 0
            Else
                mostra_dados(conexao)
            End If
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
