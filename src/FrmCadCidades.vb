Imports System.Data.Common
''' <summary>
''' Maintains one row of cidade and, through two shared helpers, lets other forms turn a city code
''' typed into one text box into its name in another. The form itself shows the next code or reads
''' the row on Load. OK validates, requires a permission only for edits, normalises the name and
''' state and inserts or updates. chamarProcuraCidade opens FrmConsulta on cities and hands any
''' chosen code to localizarCidade.
''' </summary>
Public Class FrmCadCidades

    ''' <summary>
    ''' True inserts a new city; False edits the city whose code is in codigo. Both are set
    ''' before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo As String


    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            ' There is no Catch here: errors reach Load's handler, and an unknown code leaves the
            ' fields blank.
            Dim reader As DbDataReader = criarComando(conexao, "select * from cidade where ncodigo = @p0", CInt(codigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cnome").ToString
                Text3.Text = reader("cuf").ToString
                Text4.Text = reader("cmunicipio_ibge").ToString
                Text5.Text = reader("cuf_ibge").ToString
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
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar cidade") Then Exit Sub

            ' Names are kept in proper case, which is how FrmConsulta searches for them. The IBGE
            ' codes are what the NF-e files carry for the city and its state.
            Dim nome As String = StrConv(Trim(Text2.Text), vbProperCase)
            ' The state is upper-cased, so " sp" is stored as "SP"; the IBGE codes are saved
            ' trimmed but otherwise as typed.
            Dim uf As String = UCase(Trim(Text3.Text))
            conexao = getConexao()
            If binclusao Then
                ' The new code is drawn again at save, not taken from Text1.
                criarComando(conexao, "insert into cidade (ncodigo, cnome, cuf, cmunicipio_ibge, cuf_ibge) values (@p0, @p1, @p2, @p3, @p4)", CInt(nextId("cidade")), nome, uf, Trim(Text4.Text), Trim(Text5.Text)).ExecuteNonQuery()
            Else
                criarComando(conexao, "update cidade set cnome = @p1, cuf = @p2, cmunicipio_ibge = @p3, cuf_ibge = @p4 where ncodigo = @p0", CInt(codigo), nome, uf, Trim(Text4.Text), Trim(Text5.Text)).ExecuteNonQuery()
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

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub

    Private Sub Text5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text5.KeyPress
        tratarTextBox(Text5, 3, eventArgs)
    End Sub

    Private Sub FrmCadCidades_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadCidades_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            If binclusao Then
                Text1.Text = nextId("cidade")
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub


    ''' <summary>
    ''' Shows in nome the city whose code is in codigo. An unknown code is cleared, so the
    ''' required field stops the save.
    ''' </summary>
    Friend Shared Sub localizarCidade(ByVal codigo As TextBox, ByVal nome As TextBox)
        Dim conexao As DbConnection = Nothing
        Try
            nome.Text = ""
            ' A blank code just leaves the name empty, with no message.
            If Trim(codigo.Text) = "" Then Exit Sub
            conexao = getConexao()
            ' A code that is not a number throws on CInt and is shown by the Catch below.
            Dim reader As DbDataReader = criarComando(conexao, "select cnome, cuf from cidade where ncodigo = @p0", CInt(codigo.Text)).ExecuteReader()
            If reader.Read() Then
                ' The name is shown with its state, as in "Campinas - SP".
                nome.Text = reader("cnome").ToString & " - " & reader("cuf").ToString
            Else
                codigo.Text = ""
                msgReg(codigo)
            End If
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Friend Shared Sub chamarProcuraCidade(ByVal codigo As TextBox, ByVal nome As TextBox)
        ' FrmConsulta is used through its default instance; disposing it after the dialog makes
        ' the next call build a fresh one.
        FrmConsulta.cTipoConsulta = "Cidades"
        FrmConsulta.ShowDialog()
        FrmConsulta.Dispose()
        ' Only a non-zero nRetorno counts as a choice. It is then resolved by localizarCidade,
        ' which clears it again if no city has that code.
        If nRetorno <> 0 Then
            codigo.Text = nRetorno
            localizarCidade(codigo, nome)
        End If
    End Sub
End Class
