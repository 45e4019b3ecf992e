Imports System.Data.Common
Public Class FrmLogin
    ' Set only by a successful login. Callers read it after ShowDialog and before Dispose.
    Public conseguiu_logar As Boolean

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click

        If Trim(Text1.Text) = "" Then
            MsgBox("Informe o login!", MsgBoxStyle.Information, "Controle de lojas")
            Text1.Focus()
            Exit Sub
        End If

        Dim conexao As DbConnection = Nothing

        Try

            conexao = getConexao()

            ' Only active employees (nsituacao 0) get in; csenha holds the MD5 of the password.
            Dim reader As DbDataReader = criarComando(conexao, "select ncodigo, cnome, clogin from funcionario where clogin = @p0 and csenha = @p1 and nsituacao = 0",
                                                      Trim(Text1.Text), getCodigoMD5(Text2.Text)).ExecuteReader()

            ' The current user is replaced only here, so a failed attempt while switching users
            ' keeps whoever was logged in.
            If reader.Read() Then
                ModuloValidacoes.user.clogin = reader("clogin").ToString
                ModuloValidacoes.user.nCodigo = CInt(reader("ncodigo"))
                ModuloValidacoes.user.cNome = reader("cnome").ToString
                conseguiu_logar = True
            End If

            reader.Close()

            If conseguiu_logar Then
                Me.Close()
            Else
                MsgBox("Login ou senha inválidos!", MsgBoxStyle.Information, "Controle de lojas")
                Text2.Focus()
                Text2.SelectAll()
            End If

        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmLogin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLogin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Me.ActiveControl = Text1
    End Sub

End Class
