Imports System.Data.Common
''' <summary>
''' Dialog for one dependente row, a child of a client. On insert nCodigo holds the client's code
''' and becomes ncliente; on edit it holds the child's own code. The birth date is optional and is
''' saved as NULL when it is not a date.
''' </summary>
Public Class FrmCadCrianca

    ''' <summary>
    ''' True inserts a child of the client whose code is in nCodigo; False edits the child whose
    ''' own code is in nCodigo (table dependente). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Its meaning depends on binclusao, and it is read with CInt in both cases.
    ''' </summary>
    Public nCodigo As String

    ''' <summary>
    ''' Called only when editing, so nCodigo here is the child's code and not the client's.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from dependente where ncodigo = @p0", CInt(nCodigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cnome").ToString
                ' The raw database date text goes through formatarData before it is shown, to
                ' match the date mask on Text3.
                Text3.Text = formatarData(reader("dnascimento").ToString)
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' NULL unless the text parses as a date. A blank field or an incomplete date such as
            ' "12/" is stored as NULL instead of raising an error.
            Dim nascimento As Object = DBNull.Value
            If IsDate(Text3.Text) Then nascimento = CDate(Text3.Text)

            conexao = getConexao()
            If binclusao Then
                ' nCodigo goes into ncliente, which links the new child to its client; the child's
                ' own code comes from nextId at save time.
                criarComando(conexao, "insert into dependente (ncodigo, ncliente, cnome, dnascimento) values (@p0, @p1, @p2, @p3)", _
                             CInt(nextId("dependente")), CInt(nCodigo), Trim(Text2.Text), nascimento).ExecuteNonQuery()
            Else
                ' The update leaves ncliente unchanged, so an edit never moves a child to another
                ' client.
                criarComando(conexao, "update dependente set cnome = @p1, dnascimento = @p2 where ncodigo = @p0", _
                             CInt(nCodigo), Trim(Text2.Text), nascimento).ExecuteNonQuery()
            End If

            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' Still Nothing when validacao exits early.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmCadCrianca_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadCrianca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            If binclusao Then
                ' The displayed code is for information only; the insert asks nextId again.
                Text1.Text = nextId("dependente")
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        ' Mode 1 is used for this date field; Text3_Leave uses the same mode.
        tratarTextBox(Text3, 1, eventArgs)
    End Sub

    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        trata_saida_foco(Text3, 1)
    End Sub

End Class
