Imports System.Reflection

''' <summary>
''' The small registers of the main window (document and entry types, collections, stock-adjustment
''' reasons, statuses, salespeople), the employee search, the company data and the general and
''' local settings, opened through the main window's own menu handlers.
''' </summary>
<Collection("banco")>
Public Class RegistrosTests

    Public Sub New(ByVal banco As BancoDeTeste)
        ' Every test starts with the administrator logged in, because the menu handlers below are
        ' called directly.
        entrarComoAdministrador()
    End Sub

    <Fact>
    Public Sub TipoDeDocumentoIncluidoAlteradoEExcluidoComOCampoVazio()
        ' The first CmdOk, with the field empty, produces the single required-field message. The
        ' second CmdOk saves the record.
        Dim mensagens = clicar(principal.menuIncluirTipoDocumento, New Roteiro().Quando("FrmCadTipoDocumento", Sub(j)
            apertar(j, "CmdOk")
            Roteiro.Controle(Of TextBox)(j, "Text2").Text = "boleto do registro"
            apertar(j, "CmdOk")
        End Sub))
        Assert.Equal(1, mensagens.Count)
        Assert.StartsWith("Verifique se os campos obrigatórios", mensagens(0))
        ' The lower-case input is stored capitalised, and the grid checks below expect that form
        ' too.
        Dim codigo = valor("select ncodigo from tipo_documento where cdescricao = 'Boleto Do Registro'")
        Assert.NotEqual("", codigo)

        Dim achado As New List(Of String), alterado As New List(Of String)
        ' Yes answers the delete confirmation. Command4 opens the record in FrmCadTipoDocumento,
        ' handled below, and Command5 deletes it.
        mensagens = clicar(principal.menuLocalizarTipoDocumento, New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmConsultaTipoDocumento", Sub(j)
            Roteiro.Controle(Of TextBox)(j, "Text1").Text = "do registro"
            achado.AddRange(grade(j))
            apertar(j, "Command4")
            Roteiro.Controle(Of TextBox)(j, "Text1").Text = "boleto alterado"
            alterado.AddRange(grade(j))
            apertar(j, "Command5")
            j.Close()
        End Sub).Quando("FrmCadTipoDocumento", Sub(j)
            Roteiro.Controle(Of TextBox)(j, "Text2").Text = "boleto alterado"
            apertar(j, "CmdOk")
        End Sub))
        Assert.Contains(codigo, achado)
        Assert.Contains("Boleto Do Registro", achado)
        Assert.Contains(codigo, alterado)
        Assert.Contains("Boleto Alterado", alterado)
        Assert.Equal(1, mensagens.Count)
        ' A count of 0 for the code shows that the delete reached the table.
        Assert.Equal("0", valor("select count(*) from tipo_documento where ncodigo = " & codigo))
    End Sub

    <Fact>
    Public Sub CadaRegistroIncluiPeloMenuEASuaConsultaOAcha()
        Dim p = principal
        ' Each tuple holds the include menu, the include form, the description, the search menu
        ' and the search form.
        Dim casos = {
            (p.menuCadastrarTipoLancamento, "FrmCadTipoLancamento", "Tarifa Do Registro", p.MenuAlterarTipoLancamento, "FrmConsultaTipoLancamento"),
            (p.menuCadColecao, "FrmCadColecao", "Colecao Do Registro", p.menuConsultaColecao, "FrmConsultaColecao"),
            (p.menuIncluirMotivosAjusteEstoque, "FrmCadMotivoAjusteEstoque", "Quebra Do Registro", p.menuLocalizarMotivosAjusteEstoque, "FrmConsultaMotivoAjusteEstoque"),
            (p.menuCadStatus, "FrmCadStatus", "Status Do Registro", p.menuLocalizarStatus, "FrmConsultaStatus")}
        Dim faltas As New List(Of String)
        For Each caso In casos
            Dim achou As Boolean = False
            Dim incluir = New Roteiro().Quando(caso.Item2, Sub(j)
                Roteiro.Controle(Of TextBox)(j, "Text2").Text = caso.Item3
                ' Find searches nested controls. Any combo still empty gets its first item, so
                ' that a required choice does not block saving.
                For Each combo In {"Combo1", "Combo2"}.SelectMany(Function(n) j.Controls.Find(n, True)).Cast(Of ComboBox)()
                    If combo.SelectedIndex = -1 Then combo.SelectedIndex = 0
                Next
                apertar(j, "CmdOk")
            End Sub)
            Dim achar = New Roteiro().Quando(caso.Item5, Sub(j)
                ' The status list has no search field and shows every status.
                For Each busca In j.Controls.Find("Text1", True)
                    busca.Text = caso.Item3
                Next
                achou = grade(j).Contains(caso.Item3)
                j.Close()
            End Sub)
            ' Any message from either the include or the search marks the case as failing, as does
            ' a missing row.
            Dim mensagens = clicar(caso.Item1, incluir).Concat(clicar(caso.Item4, achar)).ToList()
            ' Failures are collected for every register, so one broken form does not hide the
            ' others.
            If Not achou OrElse mensagens.Any() Then faltas.Add(caso.Item2 & ": " & String.Join(" / ", mensagens))
        Next
        Assert.Empty(faltas)
        Assert.Empty(clicar(p.menuIncluirVendedores, New Roteiro().Quando("FrmCadVendedor", Sub(j)
            Roteiro.Controle(Of TextBox)(j, "Text2").Text = "vendedor do registro"
            apertar(j, "CmdOk")
        End Sub)))
        Dim vendedores As New List(Of String)
        Assert.Empty(clicar(p.menuLocalizarVendedores, New Roteiro().Quando("FrmConsultaVendedores", Sub(j)
            Roteiro.Controle(Of TextBox)(j, "Text1").Text = "do registro"
            vendedores.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains("Vendedor Do Registro", vendedores)

        ' The new code is max + 1 so that it avoids the existing employees' codes.
        BancoDeTeste.consultar("insert into funcionario (ncodigo, cnome, clogin) select max(ncodigo) + 1, 'Caixa Do Registro', 'cxregistro' from funcionario")
        Dim funcionarios As New List(Of String)
        ' The maintenance password form comes first, and senhaManutencao answers it.
        Assert.Empty(clicar(p.menuLocalizarFuncionario, New Roteiro().Quando("FrmSolicitaSenha", senhaManutencao).Quando("FrmLocalizaFuncionario", Sub(j)
            Roteiro.Controle(Of TextBox)(j, "Text1").Text = "cxregistro"
            funcionarios.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains("Caixa Do Registro", funcionarios)
    End Sub

    <Fact>
    Public Sub EmpresaEConfiguracoesGravadasSaoLidasDeNovo()
        ' The shop name, config.ini, photo path and colour are saved here and put back in Finally.
        Dim fantasia = valor("select cfantasia from estabelecimento where ncodigo = 1")
        Dim arquivo = Path.Combine(Environment.CurrentDirectory, "config.ini")
        Dim ini As String = If(File.Exists(arquivo), File.ReadAllText(arquivo), Nothing)
        Dim foto = ModuloInicial.caminhoFotoSistema, cor = ModuloInicial.rgbPlanoFundo
        Try
            Dim lida As String = ""
            Dim mensagens = clicar(principal.MenuCadEmpresa, New Roteiro().Quando("FrmEstabelecimento", Sub(j)
                Roteiro.Controle(Of TextBox)(j, "Text1").Text = "Loja Do Registro"
                Roteiro.Controle(Of TextBox)(j, "Text10").Text = "1"
                apertar(j, "CmdOk")
            End Sub)).Concat(clicar(principal.MenuCadEmpresa, New Roteiro().Quando("FrmEstabelecimento", Sub(j)
                lida = Roteiro.Controle(Of TextBox)(j, "Text1").Text
                j.Close()
            End Sub))).ToList()
            Assert.Empty(mensagens)
            Assert.Equal("Loja Do Registro", lida)

            ' The grid opens on a double click on the row of parameter 2 (return days of a trial).
            mensagens = clicar(principal.menuConfiguracao, New Roteiro().Quando("FrmSolicitaSenha", senhaManutencao).Quando("FrmParametros", Sub(j)
                Dim g = Roteiro.Controle(Of DataGridView)(j, "Grid1")
                ' The row is chosen by its first cell being "2", with column 1 selected, before
                ' the protected OnDoubleClick is invoked through reflection.
                g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(l) Convert.ToString(l.Cells(0).Value) = "2").Cells(1)
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
                j.Close()
            End Sub).Quando("FrmAlterarParametro", Sub(j)
                Roteiro.Controle(Of TextBox)(j, "Text2").Text = "9"
                apertar(j, "CmdOk")
            End Sub))
            Assert.Empty(mensagens)
            ' The parameter held in memory already shows the new value 9.
            Assert.Equal(9, CInt(ModuloInicial.config.nprazo_prova))

            mensagens = clicar(principal.menuConfiguracaoLocal, New Roteiro().Quando("FrmConfiguracao", Sub(j)
                Roteiro.Controle(Of TextBox)(j, "Text1").Text = "/tmp/fotos do registro"
                Roteiro.Controle(Of TextBox)(j, "Text2").Text = "10,20,30"
                apertar(j, "CmdOk")
            End Sub))
            Assert.Equal({"As configurações serão aplicadas na próxima vez que o sistema for aberto."}, mensagens)
            ' Both values are blanked first, so the asserts can only pass if the reload reads them
            ' from the file.
            ModuloInicial.caminhoFotoSistema = ""
            ModuloInicial.rgbPlanoFundo = ""
            carregarConfiguracoesLocais()
            Assert.Equal("/tmp/fotos do registro", ModuloInicial.caminhoFotoSistema)
            Assert.Equal("10,20,30", ModuloInicial.rgbPlanoFundo)
        Finally
            ' Quotes are doubled so that a name containing an apostrophe still forms a valid SQL
            ' literal.
            BancoDeTeste.consultar("update estabelecimento set cfantasia = '" & fantasia.Replace("'", "''") & "' where ncodigo = 1")
            BancoDeTeste.consultar("update config set cvalor = '3' where ncodigo = 2")
            carregarParametrosUsuario()
            ' If no config.ini existed before, the file the test wrote is deleted rather than left
            ' behind.
            If ini Is Nothing Then File.Delete(arquivo) Else File.WriteAllText(arquivo, ini)
            ModuloInicial.caminhoFotoSistema = foto
            ModuloInicial.rgbPlanoFundo = cor
        End Try
    End Sub

End Class
