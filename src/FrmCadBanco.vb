Imports System.Data.Common
''' <summary>
''' Maintains one row of banco. Load shows the next code for an insert or reads the row by codigo.
''' OK validates, requires a permission only for edits, proper-cases the name and inserts or
''' updates, then closes. Every database step opens its own connection and closes it in Finally.
''' </summary>
Public Class FrmCadBanco

    ''' <summary>
    ''' True inserts a new bank; False edits the bank whose code is in codigo. Both are set
    ''' before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo As String


    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            ' Errors here have no Catch of their own and reach Load's handler; an unknown code
            ' leaves the fields blank.
            Dim reader As DbDataReader = criarComando(conexao, "select * from banco where ncodigo = @p0", CInt(codigo)).ExecuteReader()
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
            ' A refused permission just ends the handler with the form still open; an insert needs
            ' no permission.
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar bancos") Then Exit Sub

            ' Names are kept in proper case, which is how FrmConsulta searches for them.
            Dim nome As String = StrConv(Trim(Text2.Text), vbProperCase)
            ' For example, "  caixa central " is saved as "Caixa Central".
            conexao = getConexao()
            If binclusao Then
                ' The new code is drawn again at save and may differ from the one Text1 showed.
                criarComando(conexao, "insert into banco (ncodigo, cnome) values (@p0, @p1)", CInt(nextId("banco")), nome).ExecuteNonQuery()
            Else
                criarComando(conexao, "update banco set cnome = @p1 where ncodigo = @p0", CInt(codigo), nome).ExecuteNonQuery()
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

    Private Sub FrmCadBanco_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadBanco_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            If binclusao Then
                Text1.Text = nextId("banco")
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
