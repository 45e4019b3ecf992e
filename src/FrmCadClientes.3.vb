Imports System.Data.Common
Partial Public Class FrmCadClientes

    Private Sub FrmCadClientes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        prepararTela()
    End Sub

    Private Sub FrmCadClientes_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    ''' <summary>
    ''' Runs after the Incluir/Alterar handlers of FrmCadClientes.2.vb (same events, later file),
    ''' once FrmCadReferencia, FrmCadAutorizado or FrmCadCrianca has closed, so the grid shows what
    ''' was saved.
    ''' </summary>
    Private Sub recarregarReferencias(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click
        dadosDaGridReferencias()
    End Sub

    Private Sub recarregarAutorizados(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar2_Button1.Click, _Toolbar2_Button2.Click
        ' Same pattern as recarregarReferencias, for the authorised buyers' toolbar.
        dadosDaGridAutorizado()
    End Sub

    Private Sub recarregarCriancas(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar3_Button1.Click, _Toolbar3_Button2.Click
        ' Same pattern again, for the children's toolbar.
        dadosDaGridCrianca()
    End Sub

    ''' <summary>
    ''' Fills Combo3 with the client statuses; the value is the status code (cliente.nsituacao).
    ''' </summary>
    Private Sub preenche_status()
        ' Runs on its own connection, closed in Finally; with no Catch, a failure goes to the
        ' caller.
        Dim conexao As DbConnection = getConexao()
        Try
            Dim tabela As New DataTable
            tabela.Load(criarComando(conexao, "select ncodigo, cdescricao from status order by ncodigo").ExecuteReader())
            Combo3.DisplayMember = "cdescricao"
            Combo3.ValueMember = "ncodigo"
            ' DisplayMember and ValueMember are set before DataSource so the combo binds to these
            ' columns from the start.
            Combo3.DataSource = tabela
            ' A new client has status 1, the column default.
            Combo3.SelectedValue = 1
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            ' Reads the row by codigo_cliente, not Text11; the grids loaded at the end key on
            ' Text11, which this step fills.
            Dim reader As DbDataReader = criarComando(conexao, "select * from cliente where ncodigo = @p0", CInt(codigo_cliente)).ExecuteReader()
            If reader.Read() Then
                ' Text11 holds the client code that the save and the three grids use.
                Text11.Text = reader("ncodigo").ToString
                Text39.Text = formatarData(reader("ddata_cadastro").ToString)
                Text1.Text = reader("cfantasia").ToString
                Text2.Text = reader("crazao").ToString
                ' Combo indexes are the stored codes themselves, and CmdOk_Click saves
                ' SelectedIndex back, so the item order must stay in step with the column values.
                Combo1.SelectedIndex = CInt(reader("nfisica_juridica"))
                Text8.Text = reader("ccnpj").ToString
                Text9.Text = reader("cie").ToString
                Text16.Text = formatarData(reader("dnascimento").ToString)
                ' A null sex leaves Combo2 with whatever it had selected.
                If Not IsDBNull(reader("nsexo")) Then Combo2.SelectedIndex = CInt(reader("nsexo"))
                Text20.Text = reader("cprofissao").ToString
                ' FindStringExact returns -1 when the stored text matches no item; Math.Max turns
                ' that into 0, so an empty or unknown marital status shows as the first item.
                Combo4.SelectedIndex = Math.Max(0, Combo4.FindStringExact(reader("cestado_civil").ToString))
                Text4.Text = reader("cendereco").ToString
                Text5.Text = reader("cnumero").ToString
                Text6.Text = reader("cbairro").ToString
                Text3.Text = reader("ncidade").ToString
                Text7.Text = reader("ccep").ToString
                Text10.Text = reader("cfone").ToString
                Text12.Text = reader("ccelular").ToString
                Text14.Text = reader("cfone_trabalho").ToString
                Text13.Text = reader("cemail").ToString
                ' The limit is shown as currency with two decimals.
                Text19.Text = FormatCurrency(reader("nlimite"), 2)
                Text30.Text = reader("npercentual_juros").ToString
                ' A value of 1 checks the box; any other value leaves it unchecked.
                Check1.CheckState = IIf(CInt(reader("ncobrar_juros")) = 1, CheckState.Checked, CheckState.Unchecked)
                Check2.CheckState = IIf(CInt(reader("nsair_relatorio")) = 1, CheckState.Checked, CheckState.Unchecked)
                Text15.Text = reader("ndia_vencimento").ToString
                ' Selects by status code, so it relies on Combo3 being bound by preenche_status.
                Combo3.SelectedValue = reader("nsituacao")
                Text17.Text = reader("cclassificacao").ToString
                Text18.Text = formatarData(reader("ddata_ultima_compra").ToString)
                ' Display only: the update in CmdOk_Click does not write nsaldo_credor.
                Text25.Text = FormatCurrency(reader("nsaldo_credor"), 2)
                TextBox2.Text = reader("cobs").ToString
                Text27.Text = reader("cfoto").ToString
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
        ' These run after the connection above is closed; each opens its own.
        localizarCidade()
        dadosDaGridReferencias()
        dadosDaGridAutorizado()
        dadosDaGridCrianca()
    End Sub

    Private Sub localizarCidade()
        FrmCadCidades.localizarCidade(Text3, Textcidade)
    End Sub

    Private Sub chamarProcuraCidade()
        FrmCadCidades.chamarProcuraCidade(Text3, Textcidade)
    End Sub

    ''' <summary>
    ''' A client being included was written as a 'T' row when the screen opened; leaving without
    ''' saving deletes it, and with it its authorised buyers, children and references.
    ''' </summary>
    Private Sub cancelarInclusao()
        ' There is nothing to undo when editing or when no code was assigned.
        If Not binclusao OrElse Text11.Text = "" Then Exit Sub
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            ' The 'T' condition keeps a row already saved, and so marked 'D', from being deleted
            ' here.
            criarComando(conexao, "delete from cliente where ncodigo = @p0 and csituacao_registro = 'T'", CInt(Text11.Text)).ExecuteNonQuery()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub

            conexao = getConexao()
            ' CmdOk_Click only updates, even for a new client, because the row already exists;
            ' setting csituacao_registro to 'D' takes it out of cancelarInclusao's reach. A blank
            ' or non-numeric limit or interest becomes 0, a non-numeric due day becomes null while
            ' "10" becomes 10, and dates go through dataOuNulo.
            criarComando(conexao, "update cliente set cfantasia = @p1, crazao = @p2, nfisica_juridica = @p3, ccnpj = @p4, cie = @p5, dnascimento = @p6, nsexo = @p7," &
                         " cprofissao = @p8, cestado_civil = @p9, cendereco = @p10, cnumero = @p11, cbairro = @p12, ncidade = @p13, ccep = @p14, cfone = @p15," &
                         " ccelular = @p16, cfone_trabalho = @p17, cemail = @p18, nlimite = @p19, npercentual_juros = @p20, ncobrar_juros = @p21, nsair_relatorio = @p22," &
                         " ndia_vencimento = @p23, nsituacao = @p24, cclassificacao = @p25, ddata_ultima_compra = @p26, cobs = @p27, cfoto = @p28, csituacao_registro = 'D'" &
                         " where ncodigo = @p0",
                         CInt(Text11.Text), Trim(Text1.Text), Trim(Text2.Text), CShort(Combo1.SelectedIndex), Trim(Text8.Text), Trim(Text9.Text),
                         dataOuNulo(Text16.Text), CShort(Combo2.SelectedIndex),
                         Trim(Text20.Text), Combo4.Text, Trim(Text4.Text), Trim(Text5.Text), Trim(Text6.Text), CInt(Text3.Text), Trim(Text7.Text), Trim(Text10.Text),
                         Trim(Text12.Text), Trim(Text14.Text), Trim(Text13.Text), CDec(IIf(IsNumeric(Text19.Text), Text19.Text, 0)), CDec(IIf(IsNumeric(Text30.Text), Text30.Text, 0)),
                         CShort(IIf(Check1.CheckState = CheckState.Checked, 1, 0)), CShort(IIf(Check2.CheckState = CheckState.Checked, 1, 0)),
                         IIf(IsNumeric(Text15.Text), CShort(Val(Text15.Text)), DBNull.Value), CInt(Combo3.SelectedValue), Trim(Text17.Text),
                         dataOuNulo(Text18.Text), Trim(TextBox2.Text), Trim(Text27.Text)).ExecuteNonQuery()

            ' Saved: the row is no longer a pending inclusion, so closing keeps it.
            binclusao = False
            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An empty or invalid date is stored as null.
    ''' </summary>
    Private Function dataOuNulo(ByVal texto As String) As Object
        ' IsDate and CDate follow the current culture, so a blank box or text that is not a date
        ' gives null instead of an error.
        If IsDate(texto) Then Return CDate(texto)
        Return DBNull.Value
    End Function

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarProcuraCidade()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        DialogoOpen.InitialDirectory = config.caminhoDasFotos
        ' Only the file name is stored; the photo must be in the configured folder (Text27_TextChanged).
        If DialogoOpen.ShowDialog() = DialogResult.OK AndAlso DialogoOpen.FileName <> "" Then
            ' SafeFileName is the file name without its folder.
            Text27.Text = DialogoOpen.SafeFileName
        End If
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        ' Clears both the picture and the stored name; the change is written on OK.
        Image1.Image = Nothing
        Text27.Text = ""
    End Sub

    Private Sub imprimirAutorizacao()
        ' The report is keyed by the client code in Text11.
        relatorioTermoAutorizacao(Text11.Text)
    End Sub

    Private Sub formataGridReferencia()
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Pads with the same number of blank rows as dadosDaGridReferencias.
        criarLinhasBranco(Grid1, 4)
    End Sub

    Private Sub formataGridAutorizado()
        Grid2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Same padding as dadosDaGridAutorizado.
        criarLinhasBranco(Grid2, 10)
    End Sub

    Private Sub formatagridCrianca()
        Grid3.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid3.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid3.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Same padding as dadosDaGridCrianca.
        criarLinhasBranco(Grid3, 3)
    End Sub

    Private Sub dadosDaGridReferencias()
        Dim conexao As DbConnection = getConexao()
        Try
            ' Clearing first keeps a reload from duplicating rows; the blank padding is added
            ' after the data so data rows come first.
            Grid1.Rows.Clear()
            ' An empty Text11 throws on CInt and is shown by the Catch; unlike mostra_dados, these
            ' loaders never pass an error to their caller.
            Dim reader As DbDataReader = criarComando(conexao, "select ncodigo, cnome, cfone from referencia_cliente where ncliente = @p0 order by cnome", CInt(Text11.Text)).ExecuteReader()
            While reader.Read()
                Grid1.Rows.Add(reader("ncodigo").ToString, reader("cnome").ToString, reader("cfone").ToString)
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 4)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub dadosDaGridAutorizado()
        Dim conexao As DbConnection = getConexao()
        Try
            Grid2.Rows.Clear()
            ' Listed by name, with the relationship shown next to it.
            Dim reader As DbDataReader = criarComando(conexao, "select ncodigo, cnome, cparentesco from autorizado where ncliente = @p0 order by cnome", CInt(Text11.Text)).ExecuteReader()
            While reader.Read()
                Grid2.Rows.Add(reader("ncodigo").ToString, reader("cnome").ToString, reader("cparentesco").ToString)
            End While
            reader.Close()
            criarLinhasBranco(Grid2, 10)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub dadosDaGridCrianca()
        Dim conexao As DbConnection = getConexao()
        Try
            Grid3.Rows.Clear()
            ' The age is worked out in the database with PostgreSQL's age and extract, in whole
            ' years: a child born five years ago tomorrow still shows 4.
            Dim reader As DbDataReader = criarComando(conexao, "select ncodigo, cnome, dnascimento, extract(year from age(dnascimento))::int as idade from dependente where ncliente = @p0 order by cnome", CInt(Text11.Text)).ExecuteReader()
            While reader.Read()
                Grid3.Rows.Add(reader("ncodigo").ToString, reader("cnome").ToString, formatarData(reader("dnascimento").ToString), reader("idade").ToString)
            End While
            reader.Close()
            criarLinhasBranco(Grid3, 3)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            conexao.Close()
        End Try
    End Sub

End Class
