' Drives the application's main window. On load it reads the establishment row (joined with its
' city) to set the window title and company name. It then fills the status bar, may show the
' reminder panel, starts three worker threads and paints the background. Most menu handlers use
' the same pattern: ask possuiPermissao for a category/subcategory pair, set flags on the target
' form's default instance, show it modally and then dispose it. Report handlers chain two dialogs:
' a FrmConsulta lookup, whose choice comes back through nRetorno and cRetorno, then
' FrmSelecionaPeriodo, whose data_base and data_teto feed the report routine.
Imports System.Threading

Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Shown in the first status bar slot. When versaoIntermediaria is non-empty it is appended in
  ''' parentheses, so "6.0.810" with "b" gives "Versão: 6.0.810(b)".
  ''' </summary>
  Public versao As String = "6.0.810"
  Public versaoIntermediaria As String = ""

  Public Sub New()
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Fills the four status bar slots by position, so the status bar must have at least four items
  ''' in this order. The database text names either the main server or the replica, depending on
  ''' acessarServidorPrincipal.
  ''' </summary>
  Private Sub mostrarUsuarioAtual()

    Dim DatabaseAcesso As String

    If acessarServidorPrincipal = True Then
      ' With servidor "srv", bancoDados "db" and porta "3306", this yields "srv - db - 3306"; the
      ' replica branch differs only in the host part.
      DatabaseAcesso = servidor & " - " & bancoDados & " - " & porta
    Else
      DatabaseAcesso = replica & " - " & bancoDados & " - " & porta
    End If

    Dim versaoSistema As String

    versaoSistema = "Versão: " & versao

    If versaoIntermediaria <> "" Then

      versaoSistema = versaoSistema & "(" & versaoIntermediaria & ")"

    End If

    StatusBar1.Items.Item(0).Text = versaoSistema
    StatusBar1.Items.Item(1).Text = "Usuário atual: " & user.cNome
    StatusBar1.Items.Item(2).Text = "Banco de dados: " & DatabaseAcesso
    StatusBar1.Items.Item(3).Text = "Data do sistema: " & dataAtual()

  End Sub

  ''' <summary>
  ''' habilita_menu and desabilita_menu mirror each other control for control. A top menu added to
  ''' one must be added to the other, or it stays in the wrong state.
  ''' </summary>
  Private Sub habilita_menu()
    Toolbar1.Visible = True
    MenuCadastros.Enabled = True
    menuMovimentação.Enabled = True
    menuFinanceiros.Enabled = True
    menuRelatorios.Enabled = True
    menuImpresso.Enabled = True
    menuUtilitarios.Enabled = True
    menuConsultas.Enabled = True
  End Sub

  Private Sub desabilita_menu()
    Toolbar1.Visible = False
    MenuCadastros.Enabled = False
    menuMovimentação.Enabled = False
    menuFinanceiros.Enabled = False
    menuRelatorios.Enabled = False
    menuImpresso.Enabled = False
    menuUtilitarios.Enabled = False
    menuConsultas.Enabled = False
  End Sub

  ''' <summary>
  ''' Report flow: pick a payment form in the generic lookup, then a period, then run the report.
  ''' Cancelling either dialog ends the flow without a report.
  ''' </summary>
  Private Sub contasReceberFormaPagamento_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles contasReceberFormaPagamento.Click

    Dim categoria As String = "Relatórios"
    Dim subCategoria As String = "Contas recebidas por período e forma de pagamento"

    If possuiPermissao(categoria, subCategoria) Then

      'Chamar uma tela para selecionar a forma de pagamento
      FrmConsulta.cTipoConsulta = "Formas de pagamento"
      ' The lookup returns its selection through the shared nRetorno; zero means nothing was
      ' chosen. Disposing right after ShowDialog lets the next use of the default instance start
      ' from a fresh form.
      FrmConsulta.ShowDialog()
      FrmConsulta.Dispose()

      If nRetorno <> 0 Then

        ' The dates are read from the period dialog after it closes but before Dispose. Once the
        ' form is disposed, the default instance would be a new form with empty dates.
        FrmSelecionaPeriodo.ShowDialog()

        'Se as datas forem válidas
        If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then

          ' nRetorno here is the code chosen in the payment-form lookup, passed as the third
          ' argument.
          relatorioContasRecebidasFormaPagto(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto, nRetorno)

        End If

        FrmSelecionaPeriodo.Dispose()

      End If

    End If

  End Sub

  Private Sub DemonstrativoFechamentoCaixa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DemonstrativoFechamentoCaixa.Click
    Dim categoria As String = "Relatórios"
    Dim subCategoria As String = "Demonstrativo diário do fechamento de caixa"

    ' Unlike the lookup-based reports, this one opens the period dialog directly and only checks
    ' that both dates are non-empty, not that they parse as dates.
    If possuiPermissao(categoria, subCategoria) Then

      FrmSelecionaPeriodo.ShowDialog()

      If FrmSelecionaPeriodo.data_base <> "" And FrmSelecionaPeriodo.data_teto <> "" Then

        relatorioDemonstrativoDiarioCaixa(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)

      End If

      FrmSelecionaPeriodo.Dispose()

    End If

  End Sub

  Private Sub DemostrativoGraficoVendasGruposClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DemostrativoGraficoVendasGrupos.Click

    Dim categoria As String = "Relatórios"
    Dim subCategoria As String = "Demonstrativo gráfico de vendas por grupo"

    If possuiPermissao(categoria, subCategoria) Then

      FrmSelecionaPeriodo.ShowDialog()

      ' Same non-empty test as the cash-closing report; both dates must be filled for the chart
      ' report to run.
      If FrmSelecionaPeriodo.data_base <> "" And FrmSelecionaPeriodo.data_teto <> "" Then

        relatorioComparativoGraficoVendasGrupo(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)

      End If

      FrmSelecionaPeriodo.Dispose()

    End If

  End Sub

  Private Sub FrmPrincipalLoad(sender As Object, e As EventArgs) Handles MyBase.Load

    Dim reader As Common.DbDataReader = Nothing

    Try

      ' Only the first row of the city/establishment join is used. Its fantasy name becomes both
      ' the window title and nome_empresa, trimmed only for the latter.
      reader = selecionarSQL("select * from cidade,estabelecimento where ncidade = cidade.ncodigo ")
      ' The result of Read is not tested. With no row, the field access that follows throws and
      ' control jumps to the catch, which also skips everything after it.
      reader.Read()


      Text = "Empresa: " + reader("cfantasia").ToString()
      nome_empresa = Trim(reader("cfantasia").ToString())
      rodape = "Software para controle de loja de roupas"
      ' The reader is closed here on success; the catch block closes it only if the failure
      ' happened after it was assigned.
      reader.Close()

      ' The status bar, reminder panel, threads and background run only after the establishment
      ' read succeeds. An exception before this point leaves all of them undone.
      mostrarUsuarioAtual()

      If config.nexibir_painel_lembrete Then
        mostrarPainel()
      End If

      'Lança uma thread para o sincronizador do servidor de acesso
      Dim threadSincronizador As System.Threading.Thread
      ' Each routine runs on its own new Thread, off the UI thread. Threads are foreground by
      ' default, so the process keeps running until all three routines return.
      threadSincronizador = New Thread(AddressOf dispararSincronizadorServidorAcesso)
      threadSincronizador.Start()

      Dim taskMensagemSefazSat As System.Threading.Thread
      taskMensagemSefazSat = New Thread(AddressOf verificarMensagemSefazSat)
      taskMensagemSefazSat.Start()

      Dim taskMensagemSefazNaoLido As System.Threading.Thread
      taskMensagemSefazNaoLido = New Thread(AddressOf verificarMensagemSefazNaoLido)
      taskMensagemSefazNaoLido.Start()

      ' The background is configured last, after the threads have started, and any failure inside
      ' it is handled locally rather than by this catch.
      configurarPlanoFundo()

    Catch ex As Exception
      mostrarErro(ex)

      ' Closing in the catch covers the case where selecionarSQL succeeded but a later step failed
      ' before the normal Close.
      If reader IsNot Nothing Then reader.Close()

    End Try

  End Sub

  ''' <summary>
  ''' Sets the centred background image and the colour of the MDI client area, the surface behind
  ''' child windows. Failures are absorbed so that startup never stops here.
  ''' </summary>
  Private Sub configurarPlanoFundo()

    Dim cRgb(2) As String

    Try

      Me.BackgroundImageLayout = ImageLayout.Center
      ' Any failure to load the file at caminhoFotoSistema is swallowed by the empty catch,
      ' leaving the form without a background image.
      Me.BackgroundImage = Global.System.Drawing.Image.FromFile(caminhoFotoSistema)

    Catch ex As Exception

    End Try

    ' The form's own BackColor does not show behind MDI children, so the colour is applied to the
    ' MdiClient control found among the form's controls.
    For Each controle As Control In Controls

      Try

        If TypeOf controle Is MdiClient Then

          Dim mdiWindow = CType(controle, MdiClient)

          ' rgbPlanoFundo is split on commas into red, green and blue, e.g. "240,240,240" gives
          ' Color.FromArgb(240, 240, 240).
          cRgb = Split(rgbPlanoFundo, ",")

          ' The implicit String-to-Integer conversions raise InvalidCastException on non-numeric
          ' parts. That exception is caught below, and the MDI area keeps its default colour.
          Dim r As Integer = cRgb(0)
          Dim g As Integer = cRgb(1)
          Dim b As Integer = cRgb(2)

          mdiWindow.BackColor = Color.FromArgb(r, g, b)

        End If

      Catch ex As InvalidCastException

      End Try

    Next

  End Sub

  'Cadastros -> Utilitários
  Private Sub MenuAgendaClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAgenda.Click

    Dim categoria As String = "Utilitários"
    Dim subCategoria As String = "Agenda de telefones"

    ' Permission is checked against the "Utilitários" category, matching the menu section noted
    ' above.
    If possuiPermissao(categoria, subCategoria) Then
      FrmAgenda.ShowDialog()
    End If

  End Sub

  Private Sub MenuAlterarCidadeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarCidade.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Pesquisar cidade"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaCidades.ShowDialog()
      FrmConsultaCidades.Dispose()
    End If

  End Sub

  Private Sub MenuAlterarClienteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarCliente.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar cliente"

    If possuiPermissao(categoria, subCategoria) Then
      ' bChamadaDoCadastro is set before ShowDialog so the consultation form sees it while it
      ' loads; the same pattern is used for suppliers and products.
      FrmConsultaClientes.bChamadaDoCadastro = True
      FrmConsultaClientes.ShowDialog()
      FrmConsultaClientes.Dispose()
    End If

  End Sub

  Private Sub MenuAlterarCondicaoPagoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAlterarCondicaoPago.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar condições de pagamento"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaCondicaoPagto.ShowDialog()
      FrmConsultaCondicaoPagto.Dispose()

    End If

  End Sub

  Private Sub MenuAlterarContaClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarConta.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar conta bancária"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaContaBancaria.ShowDialog()
      FrmConsultaContaBancaria.Dispose()
    End If

  End Sub

  Private Sub MenuAlterarFormaPagtoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAlterarFormaPagto.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar formas de pagamento"

    If possuiPermissao(categoria, subCategoria) Then

      FrmConsultaFormaPagto.ShowDialog()
      FrmConsultaFormaPagto.Dispose()

    End If

  End Sub

  Private Sub MenuAlterarFornecedoresClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarFornecedores.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar fornecedor"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaFornecedores.bChamadaDoCadastro = True
      FrmConsultaFornecedores.ShowDialog()
      FrmConsultaFornecedores.Dispose()
    End If

  End Sub

  Private Sub MenuAlterarGrupoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarGrupo.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar grupos"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaGrupo.ShowDialog()
      FrmConsultaGrupo.Dispose()
    End If

  End Sub

  Private Sub MenuAlterarLimiteCreditoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarLimiteCredito.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Alterar limite de crédito"

    If possuiPermissao(categoria, subCategoria) Then
      ' chamadaVenda is explicitly set to False for openings from this menu before the dialog is
      ' shown.
      FrmLimiteCreditoCliente.chamadaVenda = False
      FrmLimiteCreditoCliente.ShowDialog()
    End If

  End Sub

  Private Sub MenuAlterarMarcasClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarMarcas.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar marcas"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaMarca.ShowDialog()
      FrmConsultaMarca.Dispose()
    End If

  End Sub

  Private Sub MenuAlterarProdutoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarProduto.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar produto"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaProduto.bChamadaDoCadastro = True
      FrmConsultaProduto.ShowDialog()
      FrmConsultaProduto.Dispose()
    End If

  End Sub

  ''' <summary>
  ''' This handler opens the master password form without a possuiPermissao check.
  ''' </summary>
  Private Sub MenuAlterarSenhaClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarSenha.Click

    FrmAlterarSenhaMaster.ShowDialog()
    FrmAlterarSenhaMaster.Dispose()

  End Sub

  Private Sub MenuAlterarSubGruposClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlterarSubGrupos.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar subgrupos"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaSubGrupo.ShowDialog()
      FrmConsultaSubGrupo.Dispose()
    End If

  End Sub

  Private Sub MenuAlterarTipoLancamentoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAlterarTipoLancamento.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Consultar tipo de lançamento"

    If possuiPermissao(categoria, subCategoria) Then
      FrmConsultaTipoLancamento.ShowDialog()
      FrmConsultaTipoLancamento.Dispose()
    End If

  End Sub

  Private Sub RelColecaoPeriodoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles relColecaoPeriodo.Click

    Dim categoria As String = "Relatórios"
    Dim subCategoria As String = "Análise de compras e vendas por coleção e período"

    ' Same two-dialog flow as the payment-form report, using the "Colecoes" lookup type.
    If possuiPermissao(categoria, subCategoria) Then

      'Chamar uma tela para colecao
      FrmConsulta.cTipoConsulta = "Colecoes"
      FrmConsulta.ShowDialog()
      FrmConsulta.Dispose()

      If nRetorno <> 0 Then

        FrmSelecionaPeriodo.ShowDialog()

        'Se as datas forem válidas
        If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then

          ' Both the numeric code (nRetorno) and the text (cRetorno) from the collection lookup go
          ' to the report, after the two dates.
          relatorioAnaliseComprasVendasPorColecao(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto, nRetorno, cRetorno)

        End If

        FrmSelecionaPeriodo.Dispose()

      End If

    End If

  End Sub

  Private Sub MenuAnaliseVendaMarcaClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAnaliseVendaMarca.Click

    Dim categoria As String = "Relatórios"
    Dim subCategoria As String = "Análise de vendas por marca"

    If possuiPermissao(categoria, subCategoria) Then

      'Chamar uma tela para selecionar a marca
      FrmConsulta.cTipoConsulta = "Marcas"
      FrmConsulta.ShowDialog()
      FrmConsulta.Dispose()

      If nRetorno <> 0 Then

        FrmSelecionaPeriodo.ShowDialog()

        'Se as datas forem válidas
        If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then

          ' Argument order differs from the collection report: the brand code and text come first,
          ' then the period bounds.
          relatorioAnaliseVendasMarca(nRetorno, cRetorno, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)

        End If

        FrmSelecionaPeriodo.Dispose()

      End If

    End If

  End Sub

  Private Sub MenuAnotacoesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAnotacoes.Click

    Dim categoria As String = "Utilitários"
    Dim subCategoria As String = "Anotação"

    ' Two gates apply: the permission check first, then the maintenance password; the editor opens
    ' only if both pass.
    If possuiPermissao(categoria, subCategoria) Then

      If verificaSenhaManutencao() Then

        FrmEditorTexto.ShowDialog()
        FrmEditorTexto.Dispose()

      End If

    End If

  End Sub

  Private Sub MenuBloquearClientesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBloquearClientes.Click

    Dim categoria As String = "Movimentação"
    Dim subCategoria As String = "Incluir bloqueio de cliente"

    If possuiPermissao(categoria, subCategoria) Then
      FrmBloqueioCliente.ShowDialog()
      FrmBloqueioCliente.Dispose()
    End If

  End Sub

  'Cadastros -> Cadastro
  Private Sub MenuCadastarContaClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastarConta.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar conta bancária"

    ' binclusao is set to True before the form is shown; the same flag is set on each registration
    ' form opened from this menu.
    If possuiPermissao(categoria, subCategoria) Then

      FrmCadContaBancaria.binclusao = True
      FrmCadContaBancaria.ShowDialog()

    End If

  End Sub

  Private Sub MenuCadastarFormasPagtoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastarFormasPagto.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar formas de pagamento"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadFormaPagto.binclusao = True
      FrmCadFormaPagto.ShowDialog()
      FrmCadFormaPagto.Dispose()

    End If

  End Sub

  Private Sub MenuCadastraClientesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastraClientes.Click

    ' The registration logic lives in a separate routine without event arguments, so it can run
    ' without a menu click; suppliers and products use the same split.
    chamarCadastroCliente()

  End Sub

  Private Sub chamarCadastroCliente()

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar cliente"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadClientes.binclusao = True
      FrmCadClientes.ShowDialog()
      FrmCadClientes.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarBancoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastrarBanco.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar bancos"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadBanco.binclusao = True
      FrmCadBanco.ShowDialog()
      FrmCadBanco.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarCidadesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrarCidades.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar cidade"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadCidades.binclusao = True
      FrmCadCidades.ShowDialog()
      FrmCadCidades.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarClassificacaoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastrarClassificacao.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar classificação"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadClassificacao.binclusao = True
      FrmCadClassificacao.ShowDialog()
      FrmCadClassificacao.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarCondicaoPagtoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrarCondicaoPagto.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar condições de pagamento"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadCondicaoPagto.binclusao = True
      FrmCadCondicaoPagto.ShowDialog()
      FrmCadCondicaoPagto.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarFornecedoresClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastrarFornecedores.Click

    chamarCadastroFornecedor()

  End Sub

  Private Sub chamarCadastroFornecedor()

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar fornecedor"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadFornecedores.binclusao = True
      FrmCadFornecedores.ShowDialog()
      FrmCadFornecedores.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarFuncionárioClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastrarFuncionário.Click

    ' The gate order here is the reverse of the annotation handler: the maintenance password is
    ' asked before the permission check, so it is prompted even for users without permission.
    If verificaSenhaManutencao() Then

      Dim categoria As String = "Cadastros"
      Dim subCategoria As String = "Cadastrar funcionários"

      If possuiPermissao(categoria, subCategoria) Then

        FrmCadFuncionario.binclusao = True
        FrmCadFuncionario.ShowDialog()
        FrmCadFuncionario.Dispose()

      End If

    End If

  End Sub

  Private Sub MenuCadastrarGrupoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastrarGrupo.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar grupos"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadGrupo.binclusao = True
      FrmCadGrupo.ShowDialog()
      FrmCadGrupo.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarMarcasClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastrarMarcas.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar marcas"

    If possuiPermissao(categoria, subCategoria) Then

      FrmCadMarca.binclusao = True
      FrmCadMarca.ShowDialog()
      FrmCadMarca.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarProdutosClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastrarProdutos.Click

    ' Delegates to chamarCadastroProduto, which also resets chamadaCompra before showing the
    ' product form.
    chamarCadastroProduto()

  End Sub

  Private Sub chamarCadastroProduto()

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar produto"

    If possuiPermissao(categoria, subCategoria) Then

      ' Both flags are set before ShowDialog, and chamadaCompra is forced to False for openings
      ' from this menu.
      FrmCadastroDeProdutos.chamadaCompra = False
      FrmCadastroDeProdutos.binclusao = True
      FrmCadastroDeProdutos.ShowDialog()
      FrmCadastroDeProdutos.Dispose()

    End If

  End Sub

  Private Sub MenuCadastrarSubGruposClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCadastrarSubGrupos.Click

    Dim categoria As String = "Cadastros"
    Dim subCategoria As String = "Cadastrar subgrupos"

    ' Permission, flag, modal show and dispose follow the same order as the other registration
    ' handlers above.
    If possuiPermissao(categoria, subCategoria) Then

      FrmCadSubGrupo.binclusao = True
      FrmCadSubGrupo.ShowDialog()
      FrmCadSubGrupo.Dispose()

    End If

  End Sub

End Class
