Imports System.Data.Common
Public Class FrmCadColecao

    ''' <summary>
    ''' True inserts a new collection; False edits the one whose code is in codigo
    ''' (FrmConsultaColecao hands it in). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo As String


    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from colecao where ncodigo = @p0", CInt(codigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cnome").ToString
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
            ' No permission of its own is seeded for editing a collection, so an edit asks for the
            ' one that lets the user register them.
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Cadastrar coleções") Then Exit Sub

            ' Names are kept in proper case, which is how FrmConsulta searches for them.
            Dim nome As String = StrConv(Trim(Text2.Text), vbProperCase)
            conexao = getConexao()
            If binclusao Then
                criarComando(conexao, "insert into colecao (ncodigo, cnome) values (@p0, @p1)", CInt(nextId("colecao")), nome).ExecuteNonQuery()
            Else
                criarComando(conexao, "update colecao set cnome = @p1 where ncodigo = @p0", CInt(codigo), nome).ExecuteNonQuery()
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

    Private Sub FrmCadColecao_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadColecao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            If binclusao Then
                Text1.Text = nextId("colecao")
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
