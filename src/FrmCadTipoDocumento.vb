Imports System.Data.Common
Public Class FrmCadTipoDocumento

    ''' <summary>
    ''' True inserts a new document type; False edits the one whose code is in codigo
    ''' (FrmConsultaTipoDocumento hands it in). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo As String


    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from tipo_documento where ncodigo = @p0", CInt(codigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cdescricao").ToString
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
            ' No permission of its own is seeded for editing a document type, so an edit asks for
            ' the one that lets the user register them.
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Cadastrar tipos de documento") Then Exit Sub

            ' Names are kept in proper case, which is how FrmConsulta searches for them.
            Dim nome As String = StrConv(Trim(Text2.Text), vbProperCase)
            If binclusao Then
                Dim novoCodigo As Integer = CInt(nextId("tipo_documento"))
                conexao = getConexao()
                criarComando(conexao, "insert into tipo_documento (ncodigo, cdescricao) values (@p0, @p1)", novoCodigo, nome).ExecuteNonQuery()
            Else
                conexao = getConexao()
                criarComando(conexao, "update tipo_documento set cdescricao = @p1 where ncodigo = @p0", CInt(codigo), nome).ExecuteNonQuery()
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

    Private Sub FrmCadTipoDocumento_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadTipoDocumento_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            If binclusao Then
                Text1.Text = nextId("tipo_documento")
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
