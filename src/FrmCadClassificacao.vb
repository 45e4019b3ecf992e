Imports System.Data.Common
''' <summary>
''' Maintains one row of classificacao, an expense classification. Load shows the next code for an
''' insert or reads the row by codigo. OK validates, requires the "Alterar classificação" permission
''' only for edits, proper-cases the name and inserts or updates before closing. Every database step
''' opens its own connection and closes it in Finally.
''' </summary>
Public Class FrmCadClassificacao

    ''' <summary>
    ''' True inserts a new expense classification; False edits the one whose code is in codigo
    ''' (FrmConsultaClassificacaoGasto hands it in). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo As String


    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            ' Errors here reach Load's handler; an unknown code leaves the fields blank.
            Dim reader As DbDataReader = criarComando(conexao, "select * from classificacao where ncodigo = @p0", CInt(codigo)).ExecuteReader()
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
            ' A refused permission ends the handler and leaves the form open.
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar classificação") Then Exit Sub

            ' Names are kept in proper case, which is how FrmConsulta searches for them.
            Dim nome As String = StrConv(Trim(Text2.Text), vbProperCase)
            ' For example, " material de limpeza" is saved as "Material De Limpeza".
            conexao = getConexao()
            If binclusao Then
                ' The code is drawn again here, not taken from Text1.
                criarComando(conexao, "insert into classificacao (ncodigo, cnome) values (@p0, @p1)", CInt(nextId("classificacao")), nome).ExecuteNonQuery()
            Else
                criarComando(conexao, "update classificacao set cnome = @p1 where ncodigo = @p0", CInt(codigo), nome).ExecuteNonQuery()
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

    Private Sub FrmCadClassificacao_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadClassificacao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            If binclusao Then
                Text1.Text = nextId("classificacao")
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        ' Focus starts on the name, since the code is not typed.
        Me.ActiveControl = Text2
    End Sub

End Class
