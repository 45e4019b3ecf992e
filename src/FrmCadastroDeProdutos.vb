Imports System.Data.Common
Public Class FrmCadastroDeProdutos

    ''' <summary>
    ''' True opens an empty form that inserts a new product and then goes on to its pieces. False
    ''' loads and updates the product whose code is in ncodigoProduto.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' True when a purchase opens the form: the pieces are then kept in FrmProdutosDaCompra, which
    ''' also adds them to the purchase, instead of FrmPecasDoProduto. FrmCadPeca reads it too.
    ''' </summary>
    Public chamadaCompra As Boolean
    ''' <summary>
    ''' True when the piece location screen opens the form: the pieces of the product are shown
    ''' as soon as the form is.
    ''' </summary>
    Public chamadaTelaLocalizacaoPeca As Boolean
    Public ncodigoProduto As String


    ''' <summary>
    ''' Lists the rows of sql, which must return ncodigo and cnome, with nothing selected.
    ''' </summary>
    Private Sub preencherCombo(ByVal conexao As DbConnection, ByVal combo As ComboBox, ByVal sql As String)
        Dim tabela As New DataTable
        tabela.Load(criarComando(conexao, sql).ExecuteReader())
        combo.DisplayMember = "cnome"
        combo.ValueMember = "ncodigo"
        combo.DataSource = tabela
        combo.SelectedIndex = -1
    End Sub

    Private Sub mostra_dados(ByVal conexao As DbConnection)
        Dim reader As DbDataReader = criarComando(conexao, "select * from produto where ncodigo = @p0", CInt(ncodigoProduto)).ExecuteReader()
        reader.Read()
        Text1.Text = reader("ncodigo").ToString
        Text2.Text = reader("cmodelo").ToString
        Text3.Text = reader("creferencia").ToString
        Combo1.SelectedValue = reader("nsubgrupo")
        Combo2.SelectedValue = reader("nmarca")
        Combo3.SelectedValue = reader("ncolecao")
        Combo4.SelectedValue = reader("nunidade")
        Text4.Text = reader("cncm").ToString
        Combo5.SelectedItem = reader("norigem_mercadoria").ToString
        Combo6.SelectedItem = reader("ncsosn").ToString
        ' The sale documents take the piece barcode as EAN only when this holds exactly "Sim".
        Check1.Checked = (reader("cusar_ean_peca").ToString = "Sim")
        reader.Close()
    End Sub

    ''' <summary>
    ''' Opens the pieces of the product: the purchase's list when a purchase called, otherwise the
    ''' product's own.
    ''' </summary>
    Private Sub abrirPecas()
        If chamadaCompra Then
            FrmProdutosDaCompra.ncodigoProduto = ncodigoProduto
            FrmProdutosDaCompra.nmargem_lucro = config.nmargem_lucro
            FrmProdutosDaCompra.ShowDialog()
            FrmProdutosDaCompra.Dispose()
        Else
            FrmPecasDoProduto.ncodigoProduto = ncodigoProduto
            FrmPecasDoProduto.ShowDialog()
            FrmPecasDoProduto.Dispose()
        End If
    End Sub

    Private Function gravar() As Boolean
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Return False
            ' The product searches and reports join subgroup, brand, collection and unit, and the
            ' sale documents need origin and CSOSN, so none can be left out.
            For Each combo As ComboBox In New ComboBox() {Combo1, Combo2, Combo3, Combo4, Combo5, Combo6}
                If combo.SelectedIndex = -1 Then
                    MsgBox("Verifique se os campos obrigatórios foram preenchidos corretamente!", MsgBoxStyle.Information, "Controle de lojas")
                    combo.Focus()
                    Return False
                End If
            Next
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar produto") Then Return False

            Dim sql As String
            If binclusao Then
                ncodigoProduto = nextId("produto")
                sql = "insert into produto (cmodelo, creferencia, nsubgrupo, nmarca, ncolecao, nunidade, cncm, norigem_mercadoria, ncsosn, cusar_ean_peca, ncodigo)" &
                      " values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)"
            Else
                sql = "update produto set cmodelo = @p0, creferencia = @p1, nsubgrupo = @p2, nmarca = @p3, ncolecao = @p4, nunidade = @p5, cncm = @p6," &
                      " norigem_mercadoria = @p7, ncsosn = @p8, cusar_ean_peca = @p9 where ncodigo = @p10"
            End If

            conexao = getConexao()
            criarComando(conexao, sql, Trim(Text2.Text), Trim(Text3.Text), Combo1.SelectedValue, Combo2.SelectedValue, Combo3.SelectedValue, Combo4.SelectedValue,
                         Trim(Text4.Text), CInt(Combo5.Text), CInt(Combo6.Text), If(Check1.Checked, "Sim", "Não"), CInt(ncodigoProduto)).ExecuteNonQuery()
            Return True
        Catch ex As Exception
            mostrarErro(ex)
            Return False
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Function

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        If gravar() Then
            ' A new product goes straight on to its pieces, through which it is stocked and sold.
            If binclusao Then abrirPecas()
            Me.Close()
        End If
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        abrirPecas()
    End Sub

    Private Sub FrmCadastroDeProdutos_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadastroDeProdutos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim conexao As DbConnection = Nothing
        Try
            CentralizaForm(Me)
            conexao = getConexao()
            preencherCombo(conexao, Combo1, "select sb.ncodigo, g.cdescricao || ' / ' || sb.cdescricao as cnome from subgrupo sb, grupo g where g.ncodigo = sb.ngrupo order by cnome")
            preencherCombo(conexao, Combo2, "select ncodigo, cnome from marca order by cnome")
            preencherCombo(conexao, Combo3, "select ncodigo, cnome from colecao order by cnome")
            preencherCombo(conexao, Combo4, "select ncodigo, cdescricao as cnome from unidade order by cnome")
            ' Pieces hang on a saved product, so they open only once it exists.
            Command1.Enabled = Not binclusao
            If binclusao Then
                ' National goods under CSOSN 102, the usual case of a store in the Simples Nacional.
                Combo5.SelectedItem = "0"
                Combo6.SelectedItem = "102"
            Else
                mostra_dados(conexao)
            End If
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        Me.ActiveControl = Text2
    End Sub

    Private Sub FrmCadastroDeProdutos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If chamadaTelaLocalizacaoPeca And Not binclusao Then abrirPecas()
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub

End Class
