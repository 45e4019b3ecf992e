Imports System.Data.Common
''' <summary>
''' Opens a new purchase (binclusao True) or edits the header of the purchase whose code is in
''' codigoCompra, then hands over to item entry in FrmCompra.
''' </summary>
Public Class FrmAberturaCompra
    ''' <summary>
    ''' Set by the caller before the form is shown. Load reads it to choose between a blank heading
    ''' and mostrarDados, and CmdOk_Click passes it on to FrmCompra unchanged.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Read as an integer by mostrarDados and by the update. On an insert, CmdOk_Click overwrites
    ''' it with the code from nextId, so FrmCompra receives the code that was actually saved.
    ''' </summary>
    Public codigoCompra As String


    ''' <summary>
    ''' Fills the heading boxes from the compra row. When no row matches, the boxes keep what
    ''' Limpa_Text left in Load. The three name lookups run after the Finally, each on its own
    ''' connection, so the name boxes are filled even when this read fails.
    ''' </summary>
    Private Sub mostrarDados()
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            ' CInt throws on non-numeric text in codigoCompra; the Catch reports it through
            ' mostrarErro.
            Dim reader As DbDataReader = criarComando(conexao, "select * from compra where ncodigo = @p0", CInt(codigoCompra)).ExecuteReader()
            If reader.Read Then
                Text22.Text = reader("ncodigo").ToString
                Text4.Text = reader("nfornecedor").ToString
                ' Salesman 1 stands for a purchase made without one, shown as an empty box.
                If CInt(reader("nvendedor")) <> 1 Then Text17.Text = reader("nvendedor").ToString
                Text6.Text = reader("ncondicao").ToString
                Text1.Text = reader("cnumero").ToString
                Text20.Text = formatarData(reader("ddata").ToString)
                ' Shown with two decimals in the machine's currency format, which CDec in
                ' CmdOk_Click must read back.
                Text3.Text = FormatCurrency(reader("nvalor"), 2)
                Text15.Text = reader("cobs").ToString
            End If
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        ' These sit outside the Try, so this connection is already closed before they open their
        ' own.
        localizarFornecedor()
        localizarVendedor()
        localizarCondicao()
    End Sub

    ''' <summary>
    ''' Saves the heading and then opens FrmCompra modally. This form closes only after FrmCompra
    ''' returns. Any exception before that leaves this form open with the user's entries intact.
    ''' </summary>
    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' A salesman is kept only when his name was found; otherwise salesman 1, "not informed".
            Dim vendedor As Integer = If(Text16.Text <> "", CInt(Text17.Text), 1)

            If binclusao Then
                codigoCompra = nextId("compra")
                conexao = getConexao()
                ' thora comes from the database server's clock with no fractional seconds, while
                ' ddata is the typed date. CInt, CDate and CDec throw on text they can't convert,
                ' and the Catch shows the error without saving.
                criarComando(conexao, "insert into compra (ncodigo, nfornecedor, nvendedor, ncondicao, ddata, thora, cnumero, nvalor, cobs)" &
                    " values (@p0, @p1, @p2, @p3, @p4, localtime(0), @p5, @p6, @p7)",
                    CInt(codigoCompra), CInt(Text4.Text), vendedor, CInt(Text6.Text), CDate(Text20.Text), Text1.Text, CDec(Text3.Text), Text15.Text).ExecuteNonQuery()
            Else
                ' Only changing a purchase is checked against permissions. The check comes before
                ' any connection is opened.
                If Not possuiPermissao("Movimentações", "Alterar compra") Then Exit Sub
                conexao = getConexao()
                ' The values are passed in the same order as for the insert, so the purchase code
                ' is @p0 in the where clause even though the set list starts at @p1.
                criarComando(conexao, "update compra set nfornecedor = @p1, nvendedor = @p2, ncondicao = @p3, ddata = @p4, cnumero = @p5, nvalor = @p6, cobs = @p7 where ncodigo = @p0",
                    CInt(codigoCompra), CInt(Text4.Text), vendedor, CInt(Text6.Text), CDate(Text20.Text), Text1.Text, CDec(Text3.Text), Text15.Text).ExecuteNonQuery()
            End If
            ' Closed and set to Nothing so no connection stays open while FrmCompra is on screen,
            ' and the Finally does not close it a second time.
            conexao.Close()
            conexao = Nothing

            ' FrmCompra's fields must be set before ShowDialog. Dispose afterwards means the next
            ' use of the default instance starts fresh.
            FrmCompra.binclusao = binclusao
            FrmCompra.ncodigo_da_compra = codigoCompra
            FrmCompra.ShowDialog()
            FrmCompra.Dispose()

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

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarPesquisaVendedor()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        chamarPesquisaCondicao()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        chamarPesquisaFornecedor()
    End Sub

    ''' <summary>
    ''' The chosen code comes back through the shared nRetorno, which is read only after the dialog
    ''' has closed.
    ''' </summary>
    Private Sub chamarPesquisaFornecedor()
        FrmConsultaFornecedores.bChamadaDoCadastro = False
        FrmConsultaFornecedores.ShowDialog()
        FrmConsultaFornecedores.Dispose()
        ' nRetorno 0 means the search was closed without a pick.
        If nRetorno <> 0 Then
            Text4.Text = CStr(nRetorno)
            localizarFornecedor()
        End If
    End Sub

    ''' <summary>
    ''' FrmConsulta serves both salesmen and payment conditions. cTipoConsulta must be set before
    ''' every ShowDialog to pick the list.
    ''' </summary>
    Private Sub chamarPesquisaVendedor()
        FrmConsulta.cTipoConsulta = "Vendedores"
        FrmConsulta.ShowDialog()
        FrmConsulta.Dispose()
        If nRetorno <> 0 Then
            Text17.Text = CStr(nRetorno)
            localizarVendedor()
        End If
    End Sub

    Private Sub chamarPesquisaCondicao()
        FrmConsulta.cTipoConsulta = "Condições contas a pagar"
        FrmConsulta.ShowDialog()
        FrmConsulta.Dispose()
        If nRetorno <> 0 Then
            Text6.Text = CStr(nRetorno)
            localizarCondicao()
        End If
    End Sub

    ''' <summary>Shows the name for the code typed in codigo; False (and an empty name) when none is found.</summary>
    Private Function localizar(ByVal codigo As TextBox, ByVal nome As TextBox, ByVal sql As String) As Boolean
        ' The name is cleared first, so every failure path returns False with an empty name. With
        ' "12a", no query runs. With a code that has no row, ExecuteScalar gives Nothing and
        ' Convert.ToString turns it into "".
        nome.Text = ""
        Dim conexao As DbConnection = Nothing
        Try
            If IsNumeric(codigo.Text) Then
                conexao = getConexao()
                nome.Text = Convert.ToString(criarComando(conexao, sql, CInt(codigo.Text)).ExecuteScalar())
            End If
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        ' Success is judged from the name box, so a row whose name is empty also counts as not
        ' found.
        Return nome.Text <> ""
    End Function

    Private Function localizarFornecedor() As Boolean
        Return localizar(Text4, Text8, "select cfantasia from fornecedor where ncodigo = @p0")
    End Function

    Private Function localizarVendedor() As Boolean
        Return localizar(Text17, Text16, "select cnome from vendedor where ncodigo = @p0")
    End Function

    ''' <summary>Only conditions meant for purchases (nsituacao 1) or for both (2) are accepted.</summary>
    Private Function localizarCondicao() As Boolean
        ' For example, a condition with nsituacao 3 returns no row, so Text7 stays empty and
        ' Text6_Validating rejects the code.
        Return localizar(Text6, Text7, "select cdescricao from condicao_pagto where ncodigo = @p0 and nsituacao in (1, 2)")
    End Function

    Private Sub FrmAberturaCompra_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    ''' <summary>
    ''' Limpa_Text runs before either branch, so both start from empty boxes.
    ''' </summary>
    Private Sub FrmAberturaCompra_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        If binclusao Then
            ' Only shown; the insert takes its own code from nextId when saving.
            Text22.Text = nextId("compra")
            Text20.Text = dataAtual()
            ' A new purchase starts at zero in the same currency format that mostrarDados uses.
            Text3.Text = FormatCurrency(0, 2)
            Me.ActiveControl = Text4
        Else
            mostrarDados()
            Me.ActiveControl = CmdOk
        End If
    End Sub

    Private Sub Text4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then chamarPesquisaFornecedor()
    End Sub

    Private Sub Text17_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text17.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then chamarPesquisaVendedor()
    End Sub

    Private Sub Text6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text6.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then chamarPesquisaCondicao()
    End Sub

    Private Sub Codigos_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress, Text17.KeyPress, Text6.KeyPress
        ' One handler serves all three code boxes, with the same mode 3 that code boxes use
        ' elsewhere in this document.
        tratarTextBox(CType(eventSender, TextBox), 3, eventArgs)
    End Sub

    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating
        ' Because And evaluates both sides, localizarFornecedor also runs when the box is empty.
        ' That clears the stale name in Text8 without a query, and the empty code is accepted.
        If Text4.Text <> "" And Not localizarFornecedor() Then
            msgReg(Text4)
            eventArgs.Cancel = True
        End If
    End Sub

    Private Sub Text17_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text17.Validating
        ' An empty salesman passes this check; CmdOk_Click then stores salesman 1.
        If Text17.Text <> "" And Not localizarVendedor() Then
            msgReg(Text17)
            eventArgs.Cancel = True
        End If
    End Sub

    Private Sub Text6_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text6.Validating
        If Text6.Text <> "" And Not localizarCondicao() Then
            msgReg(Text6)
            eventArgs.Cancel = True
        End If
    End Sub

    Private Sub Text20_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text20.KeyPress
        ' The date box uses mode 1 both when typing and when leaving, and the value box uses mode
        ' 2.
        tratarTextBox(Text20, 1, eventArgs)
    End Sub

    Private Sub Text20_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text20.Leave
        trata_saida_foco(Text20, 1)
    End Sub

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        tratarTextBox(Text3, 2, eventArgs)
    End Sub

    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        trata_saida_foco(Text3, 2)
    End Sub

End Class
