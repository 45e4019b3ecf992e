''' <summary>The program's start, from Sub Main through the licence and version checks to the main window.</summary>
<Collection("banco")>
Public Class InicioTests

    ''' <summary>
    ''' The fixture only prepares the shared database. Main performs the login in each test.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
    End Sub

    ''' <summary>
    ''' The roteiro is disposed when Main returns and is then handed back, so callers can still read
    ''' its messages.
    ''' </summary>
    Private Shared Function iniciar(ByVal roteiro As Roteiro) As Roteiro
        Using roteiro
            ModuloInicial.Main()
        End Using
        Return roteiro
    End Function

    Private Shared Sub logar(ByVal janela As Form)
        Dim login = CType(janela, FrmLogin)
        login.Text1.Text = "admin"
        login.Text2.Text = "admin"
        login.CmdOk.PerformClick()
    End Sub

    <Fact>
    Public Sub LoginAbreAJanelaPrincipalComOUsuario()
        Dim status As String = Nothing
        ' FrmPainelInformacoes is closed if it opens after the login, so that Main can return.
        Dim roteiro = iniciar(New Roteiro().Quando("FrmLogin", AddressOf logar).Quando("FrmPrincipal",
            Sub(janela)
                ' This combines status bar item 1 with the window title, so both the user and the
                ' shop name can be checked.
                status = CType(janela, FrmPrincipal).StatusBar1.Items(1).Text & " " & janela.Text
                janela.Close()
            End Sub).Quando("FrmPainelInformacoes", Sub(janela) janela.Close()))

        Assert.Empty(roteiro.mensagens)
        Assert.Equal("admin", ModuloValidacoes.user.clogin)
        Assert.Contains("Usuário atual: ADMINISTRADOR", status)
        Assert.Contains("MINHA LOJA", status)
    End Sub

    <Fact>
    Public Sub SistemaBloqueadoMostraATelaDeBloqueioENaoOLogin()
        Dim viuLogin As Boolean = False
        Dim viuBloqueio As Boolean = False
        ' This is run before the update below, which writes to row 1 of controle_acesso.
        Using conexao = ModuloDataBase.getConexao()
            verificarExistenciaControleAcessoLocal(conexao)
        End Using
        BancoDeTeste.consultar("update controle_acesso set nbloqueado = 1 where ncodigo = 1")
        Try
            iniciar(New Roteiro().Quando("FrmLogin",
                Sub(janela)
                    viuLogin = True
                    janela.Close()
                End Sub).Quando("FrmTelaBloqueio",
                Sub(janela)
                    viuBloqueio = True
                    CType(janela, FrmTelaBloqueio).CmdSair.PerformClick()
                End Sub))
        Finally
            ' The row is unblocked in Finally so that later tests can still log in, even if Main
            ' throws.
            BancoDeTeste.consultar("update controle_acesso set nbloqueado = 0 where ncodigo = 1")
        End Try
        Assert.True(viuBloqueio)
        Assert.False(viuLogin)
    End Sub

    <Fact>
    Public Sub VersaoDiferenteDoBancoNaoAbreOLogin()
        ' Config row 56 is given a version that differs from the program's, and Finally writes
        ' '6.0.810' back.
        BancoDeTeste.consultar("update config set cvalor = '0.0.1' where ncodigo = 56")
        Dim roteiro As Roteiro
        Try
            roteiro = iniciar(New Roteiro().Quando("FrmLogin", Sub(janela) janela.Close()))
        Finally
            BancoDeTeste.consultar("update config set cvalor = '6.0.810' where ncodigo = 56")
        End Try
        Assert.Contains(roteiro.mensagens, Function(m) m.StartsWith("A versão do sistema difere da versão do banco de dados"))
    End Sub

    <Fact>
    Public Sub SemServidorAcessivelOProgramaParaComAviso()
        Dim arquivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ModuloConfiguracoesInicializacao.arquivoConfiguracao)
        Dim original = File.ReadAllText(arquivo)
        ' The port is changed to 5999 so that no server answers. The Yes answer replies to the
        ' questions Main asks along the way.
        File.WriteAllText(arquivo, original.Replace("porta=5432", "porta=5999"))
        Dim roteiro As Roteiro
        Try
            roteiro = New Roteiro With {.respostaMensagem = DialogResult.Yes}
            iniciar(roteiro)
        Finally
            File.WriteAllText(arquivo, original)
            ' The file is restored and the settings are reloaded, so later tests connect on the
            ' original port.
            ModuloConfiguracoesInicializacao.carregar()
        End Try
        Assert.Contains(roteiro.mensagens, Function(m) m.StartsWith("Não é possível prosseguir pois nem o servidor principal nem a réplica"))
    End Sub

    <Fact>
    Public Sub LoginRecusaLoginVazioESenhaErrada()
        ' This login form is shown directly, outside Main. Three clicks in turn check an empty
        ' login, a wrong password and the right one.
        Dim login As New FrmLogin()
        Using roteiro = New Roteiro().Quando("FrmLogin",
            Sub(janela)
                login.CmdOk.PerformClick()
                login.Text1.Text = "admin"
                login.Text2.Text = "errada"
                login.CmdOk.PerformClick()
                login.Text2.Text = "admin"
                login.CmdOk.PerformClick()
            End Sub)
            login.ShowDialog()
            Assert.Equal({"Informe o login!", "Login ou senha inválidos!"}, roteiro.mensagens)
        End Using
        Assert.True(login.conseguiu_logar)
        Assert.Equal(1, ModuloValidacoes.user.nCodigo)
        login.Dispose()
    End Sub

End Class
