''' <summary>
''' The sale's CF-e through the SAT device's stand-in (stubs/sat/, loaded by the path of config row
''' 65 through the kernel32 stand-in): issue and extrato from the sale's Impressos, the device out of
''' reach, the cancellation of the last CF-e, the XML exports, the cancellation report and the
''' SEFAZ messages, each through the main window's menus.
''' </summary>
<Collection("banco")>
Public Class SatTests
    Implements IDisposable

    ' The issuer's fiscal data, a client, two pieces with an NCM of the IBPT table, and sales of today
    ' of two items (R$ 80 + 2 x R$ 40), each paid in cash.
    Private Const dados As String =
        "update estabelecimento set ccnpj = '11.222.333/0001-81', cie = '0123456789', cendereco = 'Rua A', cnumero = '10', cbairro = 'Centro' where ncodigo = 1;" &
        "insert into cliente (ncodigo, cfantasia, ccnpj) values (7301, 'Ana Do Cupom', '123.456.789-09') on conflict do nothing;" &
        "insert into grupo values (7301, 'Blusa') on conflict do nothing; insert into subgrupo values (7301, 7301, 'Camiseta') on conflict do nothing; insert into marca values (7301, 'Marca Sat') on conflict do nothing;" &
        "insert into unidade values (7301, 'Peça do SAT', 'PC') on conflict do nothing;" &
        "insert into produto (ncodigo, cmodelo, nsubgrupo, nmarca, nunidade, cncm, ncsosn, norigem_mercadoria) values (7301, 'Gola V', 7301, 7301, 7301, '61091000', 102, 0) on conflict do nothing;" &
        "insert into tabelancmibpt values (7301, 10, '61091000', 5, 0) on conflict do nothing;" &
        "insert into peca (ncodigo, nproduto, ccor, ctamanho, npreco_venda_vista) values (7301, 7301, 'VERDE', 'P', 80), (7302, 7301, 'ROSA', 'M', 40) on conflict do nothing;"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so dados runs before every test. The "on conflict
    ''' do nothing" clauses make the repeated inserts harmless, and the update of the issuer's
    ''' fields is simply applied again.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        BancoDeTeste.consultar(dados)
        entrarComoAdministrador()
    End Sub

    ''' <summary>
    ''' Clears the issuer fields dados set and puts config row 65 back to sat.dll, so a test that
    ''' points it at a missing file does not leave that path for the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        BancoDeTeste.consultar("update estabelecimento set ccnpj = null, cie = null, cendereco = null, cnumero = null, cbairro = null where ncodigo = 1; update config set cvalor = 'sat.dll' where ncodigo = 65")
    End Sub

    ''' <summary>
    ''' Inserts a paid sale under the given code. Item codes append 1 and 2 to it as text, so 7311
    ''' gives items 73111 and 73112, while the receivable and its payment reuse 7311. The items
    ''' total 80 + 2 x 40 = 160, matching nvalor, the receivable and the payment. The sale is dated
    ''' current_date, so a period of today covers it.
    ''' </summary>
    Private Shared Sub venda(ByVal codigo As Integer)
        BancoDeTeste.consultar(String.Format(
            "insert into venda (ncodigo, ncliente, ncondicao, ddata, thora, cnumero, ccfop, nvalor, nvalor_corrigido, nfuncionario, ccnpj_cliente) values ({0}, 7301, 1, current_date, '10:00', '{0}', '5102', 160, 160, 1, '12345678909');" &
            "insert into item_da_venda (ncodigo, nvenda, npeca, nqtde, nunitario, ntotal, nbase_comissao, nfuncionario) values ({0}1, {0}, 7301, 1, 80, 80, 80, 1), ({0}2, {0}, 7302, 2, 40, 80, 80, 1);" &
            "insert into conta_receber (ncodigo, nvenda, cparcela, nvalor, nvalor_atual, dvencimento, ncliente, cnumero, demissao) values ({0}, {0}, '1/1', 160, 0, current_date, 7301, '{0}', current_date);" &
            "insert into baixa_conta_receber (ncodigo, nconta_receber, nvalor_baixa, nforma_pagto) values ({0}, {0}, 160, 1)", codigo))
    End Sub

    ''' <summary>Sends the sale's CF-e from Localizar vendas > Impressos; hands the extrato's HTML to the caller.</summary>
    Private Shared Function emitir(ByVal codigo As Integer, Optional ByRef html As String = "") As List(Of String)
        ' VB lambdas cannot use a ByRef parameter, so the steps write to this local, which is
        ' copied into html once clicar returns.
        Dim extrato As String = ""
        ' Each step closes its own form after pressing, so the program's modal call returns and
        ' the next screen can open.
        Dim mensagens = clicar(principal.menuLocalizarVendas, New Roteiro().Quando("FrmLocalizaVenda", Sub(j)
            digitar(j, "Text1", codigo.ToString())
            apertar(j, "Command4")
            j.Close()
        End Sub).Quando("FrmImpressosVenda", Sub(j)
            ' Roteiro.Controle also finds the radio button inside nested containers.
            Roteiro.Controle(Of RadioButton)(j, "radioButton4").Checked = True
            apertar(j, "CmdOk")
            j.Close()
        End Sub).Quando("FrmBrowser", Sub(j)
            extrato = CType(j, FrmBrowser).html
            j.Close()
        End Sub))
        html = extrato
        Return mensagens
    End Function

    Private Shared Function campos(ByVal coluna As String, ByVal codigo As Integer) As String()
        ' The return column holds fields separated by pipes. '1|06000|0000|ok|0000|Mensagem da
        ' Sefaz 7305|' splits so that index 1 is 06000 and index 5 is the message, with an empty
        ' last element after the final pipe.
        Return valor("select " & coluna & " from venda where ncodigo = " & codigo).Split("|"c)
    End Function

    ''' <summary>
    ''' The folder is set before the click so an export writes into pasta. Both dates are today, the
    ''' day venda gives its sales, so a sale dated on another day falls outside.
    ''' </summary>
    Private Shared Function periodo(ByVal menu As ToolStripMenuItem, ByVal pasta As String, Optional ByRef html As String = "") As List(Of String)
        Dim relatorio As String = ""
        principal.folderBrowserDialogBackup.SelectedPath = pasta
        Dim mensagens = clicar(menu, New Roteiro().Quando("FrmSelecionaPeriodo", Sub(j)
            CType(j, FrmSelecionaPeriodo).DTPicker1.Value = Today
            CType(j, FrmSelecionaPeriodo).DTPicker2.Value = Today
            apertar(j, "CmdOk")
        End Sub).Quando("DialogForm", Sub(j) j.DialogResult = DialogResult.OK).Quando("FrmBrowser", Sub(j)
            relatorio = CType(j, FrmBrowser).html
            j.Close()
        End Sub))
        html = relatorio
        Return mensagens
    End Function

    <Fact>
    Public Sub CupomDeVendaDeDoisItensPassaPeloSatEExtratoTrazItensQRCodeECodigoDeBarras()
        venda(7311)
        Dim html As String = ""
        ' Issuing must show no message at all.
        Assert.Empty(emitir(7311, html))
        ' Field 6 of the stored return holds the CF-e XML in Base64, read here as UTF-8; field 8
        ' holds its key.
        Dim retorno = campos("cretorno_venda_sat", 7311)
        Assert.Equal("06000", retorno(1))
        Dim cfe = Text.Encoding.UTF8.GetString(Convert.FromBase64String(retorno(6)))
        Assert.Contains("<det nItem=""2"">", cfe)
        ' The XML uses a dot as the decimal separator, while the extrato's html uses a comma, as
        ' the later checks show.
        Assert.Contains("<vCFe>160.00</vCFe>", cfe)
        ' The CPF comes from the sale's ccnpj_cliente, which venda stores without punctuation.
        Assert.Contains("<CPF>12345678909</CPF>", cfe)
        ' The key is CFe followed by 44 digits. The issuer's CNPJ from dados, 11.222.333/0001-81
        ' without punctuation, sits in a fixed place among them.
        Assert.Matches("^CFe35\d{4}1122233300018159\d{22}$", retorno(8))
        ' With CFe at offsets 0 to 2, Substring(34, 6) takes digits 32 to 37 of the key, within
        ' the last 22. The extrato must show them after "Extrato No.".
        Assert.Contains("Extrato No. " & retorno(8).Substring(34, 6), html)
        Assert.Contains("CAMISETA MARCA SAT GOLA V VERDE P", html)
        ' VL ITEM is the line's total: 2 x 40,00.
        Assert.Matches("ROSA M \| 2,00 \| PC \| 40,00 \| \([^)]*\) \| 80,00<", html)
        Assert.Contains("<b>160,00</b>", html)
        Assert.Contains("codigobarras_venda.png", html)
        Assert.Contains("qrcode_venda.png", html)
        ' The quiet zone around the QR code is white.
        Using qr As New Drawing.Bitmap(Path.Combine("relatorio", "qrcode_venda.png"))
            Assert.Equal(Drawing.Color.White.ToArgb(), qr.GetPixel(0, 0).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub SatForaDoCaminhoDaConfiguracaoNaoEmiteEAvisa()
        venda(7312)
        ' Points config row 65 at a file that does not exist; Dispose puts sat.dll back after the
        ' test.
        BancoDeTeste.consultar("update config set cvalor = 'sat/inexistente.dll' where ncodigo = 65")
        Dim mensagens = emitir(7312)
        Assert.Equal({"Não foi possível carregar a DLL principal do SAT. Por favor, verifique o caminho da DLL na configuração do sistema."}, mensagens)
        ' No return is stored, so the column reads as an empty string.
        Assert.Equal("", valor("select cretorno_venda_sat from venda where ncodigo = 7312"))
    End Sub

    <Fact>
    Public Sub CancelaOUltimoCFeEImprimeOExtratoDoCancelamento()
        venda(7399)
        ' The sale is issued first so the cancellation menu has a CF-e to offer. Its key is kept
        ' to compare with the form's label.
        emitir(7399)
        Dim chave = campos("cretorno_venda_sat", 7399)(8), html As String = "", mostrada As String = ""
        Dim r = New Roteiro().Quando("FrmCancelamentoCFeSAT", Sub(j)
            mostrada = CType(j, FrmCancelamentoCFeSAT).LabelCFe.Text
            apertar(j, "CmdConfirmar")
            j.Close()
        End Sub).Quando("FrmBrowser", Sub(j)
            html = CType(j, FrmBrowser).html
            j.Close()
        End Sub)
        ' Questions are answered Yes here, instead of the default No, so the program's
        ' confirmation goes through.
        r.respostaMensagem = DialogResult.Yes
        Dim mensagens = clicar(principal.menuCancelarCFe, r)
        Assert.Equal(chave, mostrada)
        ' The success notice must be the last message, after any the cancellation showed before
        ' it.
        Assert.Equal("Cupom fiscal cancelado com sucesso.", mensagens.Last())
        Dim retorno = campos("cretorno_cancelamento_sat", 7399)
        Assert.Equal("07000", retorno(1))
        ' Field 6 of the cancellation return is the cancellation CF-e in Base64. Its chCanc
        ' attribute names the key of the cancelled sale.
        Assert.Contains("chCanc=""" & chave & """", Text.Encoding.UTF8.GetString(Convert.FromBase64String(retorno(6))))
        Assert.Contains("CANCELAMENTO", html)
        Assert.Contains("qrcode_cancelamento.png", html)
    End Sub

    <Fact>
    Public Sub ExportaOsXmlDosSatsEmitidosECanceladosEListaOsCancelamentos()
        venda(7321)
        venda(7322)
        ' Sale 7321 is issued and then cancelled through the menu, and 7322 is issued afterwards
        ' and stays active, giving one CF-e of each kind.
        emitir(7321)
        Dim r = New Roteiro().Quando("FrmCancelamentoCFeSAT", Sub(j)
            apertar(j, "CmdConfirmar")
            j.Close()
        End Sub).Quando("FrmBrowser", Sub(j) j.Close())
        r.respostaMensagem = DialogResult.Yes
        clicar(principal.menuCancelarCFe, r)
        emitir(7322)
        Dim pasta = Path.Combine(Path.GetTempPath(), "sat-exportados")
        ' The folder is emptied first, so files from an earlier run cannot satisfy the existence
        ' checks.
        If Directory.Exists(pasta) Then Directory.Delete(pasta, True)
        Directory.CreateDirectory(pasta)
        Assert.Equal({"Processo de exportação concluído com sucesso!"}, periodo(principal.menuExportarSat, pasta))
        Dim emitido = Path.Combine(pasta, campos("cretorno_venda_sat", 7322)(8) & ".xml")
        Assert.Contains("<vCFe>160.00</vCFe>", File.ReadAllText(emitido))
        ' The cancelled sale's CF-e is not among the issued exports.
        Assert.False(File.Exists(Path.Combine(pasta, campos("cretorno_venda_sat", 7321)(8) & ".xml")))
        Assert.Equal({"Processo de exportação concluído com sucesso!"}, periodo(principal.toolStripMenuItem9, pasta))
        ' A cancelled sale's file is its cancellation CF-e, named by the cancellation's key.
        Assert.Contains("chCanc=""" & campos("cretorno_venda_sat", 7321)(8) & """", File.ReadAllText(Path.Combine(pasta, campos("cretorno_cancelamento_sat", 7321)(8) & ".xml")))
        Dim html As String = ""
        ' The cancellation report opens with no message and lists the client's fantasy name from
        ' dados.
        Assert.Empty(periodo(principal.toolStripMenuItem8, pasta, html))
        Assert.Contains("Ana Do Cupom", html)
    End Sub

    <Fact>
    Public Sub MensagemDaSefazDoRetornoDoSatApareceUmaVezComoNaoLida()
        ' A sale of another day, already cancelled, so no other test offers or exports it.
        venda(7305)
        ' Stores a return whose field 5 is the SEFAZ message, dates the sale on another day, marks
        ' it cancelled, and sets config row 69 before the check runs.
        BancoDeTeste.consultar("update venda set ddata = '2024-01-02', cretorno_venda_sat = '1|06000|0000|ok|0000|Mensagem da Sefaz 7305|', cretorno_cancelamento_sat = '2|07000' where ncodigo = 7305; update config set cvalor = '7304' where ncodigo = 69")
        ' verificarMensagemSefazSat is private, so reflection calls it directly on the main
        ' window.
        GetType(FrmPrincipal).GetMethod("verificarMensagemSefazSat", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(principal, Nothing)
        Dim linhas As New List(Of String)
        ' The list is opened twice, and grade gives its rows, each joined with ";". The first
        ' listing must show the message as not read, and the second as read after the first
        ' viewing.
        For i = 1 To 2
            clicar(principal.menuVerificarMensagemSefaz, New Roteiro().Quando("FrmMensagemSefaz", Sub(j)
                linhas.Add(String.Join(";", grade(j)))
                j.Close()
            End Sub))
        Next
        Assert.Contains("7305;Mensagem da Sefaz 7305;Não", linhas(0))
        Assert.Contains("7305;Mensagem da Sefaz 7305;Sim", linhas(1))
    End Sub

End Class
