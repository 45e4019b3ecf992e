Imports System.Data.Common
Public Class FrmCadStatus

    ''' <summary>
    ''' True inserts a new client status; False edits the one whose code is in codigo_status
    ''' (FrmConsultaStatus hands it in). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo_status As String


    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from status where ncodigo = @p0", CInt(codigo_status)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cdescricao").ToString
                Check1.Checked = reader("cvenda").ToString = "S"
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
            ' No permission of its own is seeded for editing a status, so an edit asks for the one
            ' that lets the user register them.
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Cadastrar status") Then Exit Sub

            ' Kept in proper case, which is how FrmConsulta searches for it.
            Dim descricao As String = StrConv(Trim(Text2.Text), vbProperCase)
            ' valida_cliente lets a client of this status buy only when cvenda is "S".
            Dim venda As String = If(Check1.Checked, "S", "N")
            conexao = getConexao()
            If binclusao Then
                criarComando(conexao, "insert into status (ncodigo, cdescricao, cvenda) values (@p0, @p1, @p2)", CInt(nextId("status")), descricao, venda).ExecuteNonQuery()
            Else
                criarComando(conexao, "update status set cdescricao = @p1, cvenda = @p2 where ncodigo = @p0", CInt(codigo_status), descricao, venda).ExecuteNonQuery()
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

    Private Sub FrmCadStatus_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadStatus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            If binclusao Then
                ' A new status lets its clients buy, the table's default.
                Text1.Text = nextId("status")
                Check1.Checked = True
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
