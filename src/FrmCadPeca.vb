' Edits a single row of the peca table, a colour and size variant of a product with stock, prices,
' barcode and photo. The form is opened from either the product's piece grid or the purchase's
' product grid, and FrmCadastroDeProdutos.chamadaCompra decides which. The caller sets binclusao,
' duplicacao and margemLucro before the form loads; Load then fills the colour and size combos
' from existing rows and either prepares a new code and barcode or copies the current grid row
' through mostra_dados. The cost, sale price and margin fields feed calcularPrecoVenda, which
' fills in whichever one the other two determine. CmdOk_Click builds an insert or update from the
' fields by string concatenation and closes the form once it runs.
Imports System.Math
Partial Public Class FrmCadPeca

    ''' <summary>
    ''' Holds an SQL literal ready to embed: the quoted date from mostra_dados, or the word null.
    ''' The update concatenates it unquoted; on insert it is overwritten with today's date,
    ''' unquoted, and the insert text adds the quotes.
    ''' </summary>
    Public dataUltimaCompra As String
    ''' <summary>
    ''' binclusao selects insert rather than update, and duplicacao makes Load copy the current grid
    ''' row under a new code. margemLucro is the margin shown in Text6 until mostra_dados replaces
    ''' it.
    ''' </summary>
    Public binclusao As Boolean, margemLucro As String, duplicacao As Boolean

    ''' <summary>
    ''' Kept at class level so the catch blocks can close whichever reader was open when an error
    ''' struck.
    ''' </summary>
    Dim readerPeca, readerCor, readerTamanho As Common.DbDataReader
    Dim instrucaoSQL As String

    ''' <summary>
    ''' Loads into the fields the peca row whose code is in the first cell of the current grid row.
    ''' It then derives the margin, records the last purchase date and lets calcularPrecoVenda
    ''' settle the three price fields.
    ''' </summary>
    Sub mostra_dados()
        readerPeca = Nothing
        Try

            'monta instrução SQL
            If Not FrmCadastroDeProdutos.chamadaCompra Then
                ' The row comes from whichever grid opened the form, chosen by chamadaCompra. That
                ' grid must have a current row.
                instrucaoSQL = "select * from peca where peca.ncodigo = " & FrmPecasDoProduto.Grid1.CurrentRow.Cells(0).Value.ToString
            Else
                instrucaoSQL = "select * from peca where peca.ncodigo = " & FrmProdutosDaCompra.Grid1.CurrentRow.Cells(0).Value.ToString
            End If

            'executa consulta
            readerPeca = selecionarSQL(instrucaoSQL)

            'busca um registro
            readerPeca.Read()

            ' The result of Read is not checked; with no matching row the Item calls throw, and
            ' the catch reports the error and closes the reader.
            Combo1.Text = readerPeca.Item("ccor").ToString
            Text9.Text = readerPeca.Item("nqtde_atual").ToString
            Text13.Text = FormatCurrency(readerPeca.Item("npreco_venda_vista"), 2)
            Text2.Text = FormatCurrency(readerPeca.Item("npreco_custo"), 2)
            Text5.Text = readerPeca.Item("nCodigo").ToString
            Text1.Text = readerPeca.Item("cidentificacao").ToString
            Combo2.Text = readerPeca.Item("ctamanho").ToString
            Text3.Text = readerPeca.Item("nconsignacao").ToString
            Text27.Text = readerPeca.Item("cfoto").ToString

            ' The margin is the markup over cost: sale 130 and cost 100 give 130*100/100 - 100 =
            ' 30.00. A zero or negative price or cost leaves 0 instead of dividing, and a null
            ' price makes CDbl throw into the catch.
            If CDbl(readerPeca.Item("npreco_venda_vista")) > 0 And CDbl(readerPeca.Item("npreco_custo")) > 0 Then
                Text6.Text = FormatNumber(((CDbl(readerPeca.Item("npreco_venda_vista")) * 100) / CDbl(readerPeca.Item("npreco_custo"))) - 100, 2)
            Else
                Text6.Text = 0
            End If

            ' The quotes are added here so the update can place dataUltimaCompra directly; a null
            ' date becomes the SQL keyword null.
            If IsDBNull(readerPeca.Item("ddata_ultima_compra")) = False Then
                dataUltimaCompra = "'" & CvDataFB(readerPeca.Item("ddata_ultima_compra").ToString) & "'"
            Else
                dataUltimaCompra = "null"
            End If

            ' Runs after all three price fields are filled, so with cost, price and margin all
            ' positive it only recomputes the margin.
            calcularPrecoVenda()

            'fecha datareader
            readerPeca.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If readerPeca IsNot Nothing Then
                readerPeca.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each apostrophe so free text fits inside a quoted SQL literal: D'Ouro becomes
    ''' D''Ouro. Numeric values and codes go into the statements without it.
    ''' </summary>
    Private Function escaparSQL(ByVal texto As String) As String
        Return Replace(texto, "'", "''")
    End Function

    ''' <summary>
    ''' Validates the form, then writes the piece: a new row on inclusion, otherwise an update of
    ''' the row whose code is in the current grid row. The form closes only if executarSQL returns
    ''' without an exception.
    ''' </summary>
    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click

        'montando o instrução sql de acordo com as escolhas a serem feitas 
        Try

            ' Colour and size are checked before the general validacao, and each failure returns
            ' focus to the empty combo.
            If Combo1.Text = "" Then
                MsgBox("A cor deve ser informada!", MsgBoxStyle.Information, "GarmeMex")
                Combo1.Focus()
                Exit Sub
            End If
            If Combo2.Text = "" Then
                MsgBox("O tamanho deve ser informado!", MsgBoxStyle.Information, "GarmeMex")
                Combo2.Focus()
                Exit Sub
            End If

            If validacao(Me) Then
                If binclusao = True Then
                    ' The insert is positional, so the value order must match the column order of
                    ' peca. Text9 supplies two consecutive columns, and the purchase date is
                    ' today.
                    dataUltimaCompra = CvDataFB(Today)
                    ' The product code comes from the same form whose grid opened this one.
                    If Not FrmCadastroDeProdutos.chamadaCompra Then
                        instrucaoSQL = "insert into peca values(" & Text5.Text & "," & FrmPecasDoProduto.ncodigoProduto & ",'" & escaparSQL(Trim(StrConv(Combo1.Text, vbProperCase))) & _
                        "','" & escaparSQL(Trim(UCase(Combo2.Text))) & "'," & CvMoedaFB(Text9.Text) & "," & CvMoedaFB(Text9.Text) & "," & CvMoedaFB(Text13.Text) & ",'" & _
                        escaparSQL(UCase(Text1.Text)) & "'," & CvMoedaFB(Text2.Text) & "," & CvMoedaFB(Text3.Text) & ",'" & dataUltimaCompra & "', '" & escaparSQL(Text27.Text) & "');"
                    Else
                        instrucaoSQL = "insert into peca values(" & Text5.Text & "," & FrmProdutosDaCompra.ncodigoProduto & ",'" & escaparSQL(Trim(StrConv(Combo1.Text, vbProperCase))) & _
                        "','" & escaparSQL(Trim(UCase(Combo2.Text))) & "'," & CvMoedaFB(Text9.Text) & "," & CvMoedaFB(Text9.Text) & "," & CvMoedaFB(Text13.Text) & ",'" & _
                        escaparSQL(UCase(Text1.Text)) & "'," & CvMoedaFB(Text2.Text) & "," & CvMoedaFB(Text3.Text) & ",'" & dataUltimaCompra & "', '" & escaparSQL(Text27.Text) & "');"
                    End If
                Else
                    'alteracao
                    If Not FrmCadastroDeProdutos.chamadaCompra Then
                        ' Only edits made outside a purchase ask for permission; a refusal leaves
                        ' the form open without saving.
                        If possuiPermissao("Cadastros", "Alterar peça") = False Then
                            Exit Sub
                        Else
                            ' dataUltimaCompra is concatenated unquoted because mostra_dados
                            ' already quoted it or set it to null.
                            instrucaoSQL = "update peca set ccor = '" & escaparSQL(Trim(StrConv(Combo1.Text, vbProperCase))) & "',ctamanho = '" & escaparSQL(Trim(UCase(Combo2.Text))) & _
                            "',nqtde_atual = " & CvMoedaFB(Text9.Text) & ", npreco_venda_vista = " & CvMoedaFB(Text13.Text) & ",cidentificacao = '" & _
                            escaparSQL(UCase(Text1.Text)) & "', npreco_custo = " & CvMoedaFB(Text2.Text) & ",nconsignacao = " & CvMoedaFB(Text3.Text) & ",ddata_ultima_compra = " & dataUltimaCompra & _
                            ", cfoto = '" & escaparSQL(Text27.Text) & "'" & _
                            " where ncodigo = " & FrmPecasDoProduto.Grid1.CurrentRow.Cells(0).Value.ToString
                        End If
                    Else
                        instrucaoSQL = "update peca set ccor = '" & escaparSQL(Trim(StrConv(Combo1.Text, vbProperCase))) & "',ctamanho = '" & escaparSQL(Trim(UCase(Combo2.Text))) & _
                            "',nqtde_atual = " & CvMoedaFB(Text9.Text) & ", npreco_venda_vista = " & CvMoedaFB(Text13.Text) & ",cidentificacao = '" & _
                            escaparSQL(UCase(Text1.Text)) & "', npreco_custo = " & CvMoedaFB(Text2.Text) & ",nconsignacao = " & CvMoedaFB(Text3.Text) & ",ddata_ultima_compra = " & dataUltimaCompra & _
                            ", cfoto = '" & escaparSQL(Text27.Text) & "'" & _
                            " where ncodigo = " & FrmProdutosDaCompra.Grid1.CurrentRow.Cells(0).Value.ToString
                    End If
                End If

                'executando instruçao sql
                executarSQL(instrucaoSQL)

                ' An exception in executarSQL skips this line, so the form stays open with the
                ' user's input after the error is shown.
                Me.Close()

            End If

        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmCadPeca_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    ''' <summary>
    ''' Prepares the form for the mode the caller chose; binclusao and duplicacao must be assigned
    ''' before the form loads for this handler to see them.
    ''' </summary>
    Private Sub FrmCadPeca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        readerCor = Nothing
        readerTamanho = Nothing
        Try

            'centraliza formulario
            CentralizaForm(Me)

            'limpando text
            Limpa_Text(Me)

            ' Zero defaults come first so a new piece starts with empty stock and prices. The
            ' margin is seeded from margemLucro so calcularPrecoVenda can derive a price once a
            ' cost is typed.
            Text3.Text = 0
            Text9.Text = 0
            Text2.Text = FormatCurrency(0, 2)
            Text13.Text = FormatCurrency(0, 2)
            Text6.Text = margemLucro

            'montando o combo de cor
            instrucaoSQL = "select distinct ccor from peca order by ccor"
            'executar consulta
            readerCor = selecionarSQL(instrucaoSQL)
            ' The combos list every distinct colour and size already used by any piece.
            While readerCor.Read
                Combo1.Items.Add(readerCor.Item("ccor"))
            End While
            'fechando datareader
            readerCor.Close()

            'montando o combo de tamanho
            instrucaoSQL = "select distinct ctamanho from peca order by ctamanho"
            'executar consulta
            readerTamanho = selecionarSQL(instrucaoSQL)
            While readerTamanho.Read
                Combo2.Items.Add(readerTamanho.Item("ctamanho"))
            End While
            'fechando datareader
            readerTamanho.Close()

            ' Quantity is always editable when the form is opened from a purchase; otherwise a
            ' configuration flag decides.
            If FrmCadastroDeProdutos.chamadaCompra = True Then
                Text9.Enabled = True
            Else
                Text9.Enabled = config.habilitarCampoQuantidadePeca
            End If

            If binclusao = True Then
            ' The next peca code also seeds the barcode: either an EAN-13 built from it or the
            ' code itself.
            Text5.Text = nextId("peca")
            If config.gerarCodigoBarrasEan13 Then
                Text1.Text = GerarEAN13(Text5.Text)
            Else
                Text1.Text = Text5.Text
            End If

            Combo1.Text = ""
            Combo2.Text = ""
            Else
                mostra_dados()
            End If

            ' Duplication loads the current grid row, then gives it a new code with zero quantity
            ' and consignment, so the copy keeps colour, size and prices. With EAN-13 on, the
            ' barcode is rebuilt from the new code. Otherwise
            ' incrementarCodigoBarraQuandoDuplicarPeca sets it to the code, and without either
            ' flag the copy keeps the original barcode.
            If duplicacao Then
                mostra_dados()
                Text5.Text = nextId("peca")
                Text9.Text = "0"
                Text3.Text = "0"
                If config.gerarCodigoBarrasEan13 Then
                    Text1.Text = GerarEAN13(Text5.Text)
                ElseIf config.incrementarCodigoBarraQuandoDuplicarPeca Then
                    Text1.Text = Text5.Text
                End If
            End If

            'posiciona cursor
            ActiveControl = Combo1
            ' Selecting the combo's text lets typing replace the loaded colour at once.
            Combo1.SelectAll()

        Catch ex As Exception
            mostrarErro(ex)
            ' Only the two combo readers are closed here; mostra_dados closes its own reader in
            ' its catch.
            If readerCor IsNot Nothing Then
                readerCor.Close()
            End If

            If readerTamanho IsNot Nothing Then
                readerTamanho.Close()
            End If
        End Try
    End Sub

    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        tratarTextBox(Text13, 2, eventArgs)
    End Sub

    Private Sub Text13_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text13.Leave
        trata_saida_foco(Text13, 2)
    End Sub

    Private Sub Text13_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text13.Validating
        ' Each change to cost, sale price or margin reruns calcularPrecoVenda when the field
        ' validates, so the missing value is filled as soon as focus moves on.
        calcularPrecoVenda()
    End Sub

    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        tratarTextBox(Text2, 2, eventArgs)
    End Sub

    Private Sub Text2Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.Leave
        trata_saida_foco(Text2, 2)
    End Sub

    Private Sub Text2_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text2.Validating
        calcularPrecoVenda()
    End Sub

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        tratarTextBox(Text3, 2, eventArgs)
    End Sub

    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        trata_saida_foco(Text3, 3)
    End Sub

    Private Sub Text6_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text6.Validating
        calcularPrecoVenda()
    End Sub

    Private Sub Text9_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text9.KeyPress
        tratarTextBox(Text9, 2, eventArgs)
    End Sub

    Private Sub Text9_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text9.Leave
        trata_saida_foco(Text9, 3)
    End Sub

    ''' <summary>
    ''' Fills in whichever of cost, sale price and margin the other two determine. Non-numeric text
    ''' counts as 0, and the string-to-Double assignments depend on implicit conversion. Price 150
    ''' with margin 50 and no cost gives a cost of 150 / 1.5 = 100.00.
    ''' </summary>
    Private Sub calcularPrecoVenda()
        'variaveis auxiliares
        Dim margem, custo, preco_venda As Double
        If IsNumeric(Text6.Text) Then
            margem = Text6.Text
        End If

        If IsNumeric(Text2.Text) Then
            custo = Text2.Text
        End If

        If IsNumeric(Text13.Text) Then
            preco_venda = Text13.Text
        End If

        'verificando qual campo sera calculado 

        If margem > 0 And preco_venda > 0 And custo = 0 Then
            'preço de custo
            Text2.Text = FormatCurrency(preco_venda / ((margem / 100) + 1), 2)
        Else
            ' Cost 80 with margin 25 and no price gives 80 + 80*25/100 = 100.00.
            If custo > 0 And margem > 0 And preco_venda = 0 Then
                'preço de venda
                Text13.Text = FormatCurrency(custo + ((custo * margem) / 100), 2)
            Else
                ' With all three positive, the margin yields to price and cost: price 120 and cost
                ' 100 rewrite it as 20.00, so a margin typed over a complete set is replaced. Any
                ' other combination, such as two zeros, changes nothing.
                If custo > 0 And preco_venda > 0 And margem > 0 Then
                    'calculando margem
                    Text6.Text = FormatNumber(((preco_venda * 100) / custo) - 100, 2)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores only the chosen file's name, not its folder, so the photo must come from
    ''' config.caminhoFotosProdutos, where Text27TextChanged looks for it.
    ''' </summary>
    Private Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        ' Set the Filter property so that only specific folder files will be displayed
        openFileDialog1.InitialDirectory = config.caminhoFotosProdutos
        openFileDialog1.Filter = "Fotos|*.BMP;*.JPG;*.JPEG"
        openFileDialog1.Title = "Escolha a foto..."
        ' Calling ShowDialog method makes OpenFileDialog pop up...
        ' We can also get the user's choice by accessing the various Filenames
        ' properties. See FileDialog class help for a list.
        If openFileDialog1.ShowDialog() = DialogResult.OK AndAlso openFileDialog1.FileName <> "" Then
            ' Setting the text fires Text27TextChanged, which loads the picture.
            Text27.Text = openFileDialog1.SafeFileName
        End If
    End Sub

    ''' <summary>
    ''' Removes the photo. The image is detached and disposed here because clearing Text27 alone
    ''' leaves the picture on screen.
    ''' </summary>
    Private Sub Command3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Dim anterior As System.Drawing.Image = Image1.Image
        Image1.Image = Nothing
        If anterior IsNot Nothing Then anterior.Dispose()
        Text27.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the picture named in Text27 from the photo folder. The name is appended directly to
    ''' config.caminhoFotosProdutos, so that path must end with a separator, and an empty name does
    ''' nothing.
    ''' </summary>
    Private Sub Text27TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text27.TextChanged
        Try
            If Text27.Text <> "" Then
                Dim anterior As System.Drawing.Image = Image1.Image
                Image1.Image = System.Drawing.Image.FromFile(config.caminhoFotosProdutos & Text27.Text)
                ' The old image is disposed only after the new one is assigned, which releases its
                ' file and memory while the control never holds a disposed image.
                If anterior IsNot Nothing Then anterior.Dispose()
            End If
        Catch ex As Exception
            ' A failed load is reported, and the previous image is removed from the screen.
            Dim anteriorFalha As System.Drawing.Image = Image1.Image
            Image1.Image = Nothing
            If anteriorFalha IsNot Nothing Then anteriorFalha.Dispose()
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Rebuilds the barcode as EAN-13 from the current code, whatever the configuration says.
        Text1.Text = GerarEAN13(Text5.Text)
    End Sub
End Class
