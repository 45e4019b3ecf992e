Imports System.Data.Common
''' <summary>
''' Adds or edits a client's reference, a name and a phone. Unlike the sibling forms, it asks for no
''' permission and stores the name only trimmed, not proper-cased.
''' </summary>
Public Class FrmCadReferencia

    ''' <summary>
    ''' True inserts a reference of the client whose code is in nCodigo; False edits the reference
    ''' whose own code is in nCodigo (table referencia_cliente). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public nCodigo As String

    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            ' Reads nCodigo as the reference's own code, so this fits only the edit mode.
            Dim reader As DbDataReader = criarComando(conexao, "select * from referencia_cliente where ncodigo = @p0", CInt(nCodigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cnome").ToString
                Text3.Text = reader("cfone").ToString
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            ' No permission check follows; only validacao stands between the click and the write.
            If Not validacao(Me) Then Exit Sub
            conexao = getConexao()
            If binclusao Then
                ' Here nCodigo is the client's code and goes to ncliente, while the reference's
                ' own code comes from nextId. For example, nCodigo "12" links the new row to
                ' client 12.
                criarComando(conexao, "insert into referencia_cliente (ncodigo, ncliente, cnome, cfone) values (@p0, @p1, @p2, @p3)", _
                             CInt(nextId("referencia_cliente")), CInt(nCodigo), Trim(Text2.Text), Trim(Text3.Text)).ExecuteNonQuery()
            Else
                ' Here nCodigo identifies the reference itself, and ncliente is left unchanged.
                criarComando(conexao, "update referencia_cliente set cnome = @p1, cfone = @p2 where ncodigo = @p0", _
                             CInt(nCodigo), Trim(Text2.Text), Trim(Text3.Text)).ExecuteNonQuery()
            End If

            ' Reached only after the write succeeds; errors keep the form open.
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

    Private Sub FrmCadReferencia_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadReferencia_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            If binclusao Then
                ' Shows the next code, but the insert draws its own from nextId when saving.
                Text1.Text = nextId("referencia_cliente")
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
