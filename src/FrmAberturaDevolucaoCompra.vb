''' <summary>
''' Opens or edits the header of a purchase return (devolucao_compra) and then hands off to the item
''' form and the print form. In inclusion mode, loading shows the next code and today's date.
''' Otherwise mostrarDados reads the stored row and looks up the linked purchase and CFOP. CmdOk
''' inserts or updates the row, passes mode and code to FrmDevolucaoCompra, and opens
''' FrmImpressosDevolucaoCompra only when that form reports gravouDevolucao. The lookup buttons open
''' search forms and read the shared nRetorno, so binclusao (and codigoDevolucaoCompra when editing)
''' must be set before the form is shown.
''' </summary>
Public Class FrmAberturaDevolucaoCompra
    ''' <summary>
    ''' True creates a new row on OK; False edits the row whose key is codigoDevolucaoCompra.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Concatenated unquoted into SQL as the numeric key; in inclusion mode CmdOk replaces it with
    ''' a freshly fetched id.
    ''' </summary>
    Public codigoDevolucaoCompra As String

    ''' <summary>
    ''' Readers are kept in fields so each Catch block can close whichever one was open when the
    ''' error occurred.
    ''' </summary>
    Dim readerDevolucao As Common.DbDataReader
    Dim readerCfop As Common.DbDataReader
    Dim readerCompra As Common.DbDataReader
    Dim readerNota As Common.DbDataReader
    Dim instrucaoSQL As String


    Private Sub mostrarDados()
        readerDevolucao = Nothing

        Try
            instrucaoSQL = "select * from devolucao_compra where ncodigo = " & codigoDevolucaoCompra

            readerDevolucao = selecionarSQL(instrucaoSQL)

            ' The Read result is not checked; if no row matches, reading the columns raises an
            ' exception, which the Catch reports.
            readerDevolucao.Read()

            Text4.Text = readerDevolucao("ncompra").ToString
            Text15.Text = readerDevolucao("cobs").ToString
            Text5.Text = formatarData(readerDevolucao("ddata").ToString)
            Text22.Text = readerDevolucao("nCodigo").ToString
            Text6.Text = readerDevolucao("ccfop").ToString
            textBox1.Text = readerDevolucao("cnumero").ToString

            readerDevolucao.Close()

            ' localizarCompra calls preencherObs, which overwrites Text15 with generated text, so
            ' the stored observation is saved first and restored afterwards.
            Dim observacaoSalva As String = Text15.Text
            localizarCompra()
            Text15.Text = observacaoSalva
            localizarCFOP()

            ' The purchase is locked when editing, matching the update in CmdOk, which never
            ' changes ncompra.
            Command3.Enabled = False
            Text4.Enabled = False

        Catch excecao As Exception
            mostrarErro(excecao)
            If Not readerDevolucao Is Nothing Then
                readerDevolucao.Close()
            End If
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try
            ' When validation fails nothing is written and the form stays open.
            If validacao(Me) Then

                If binclusao Then

                    ' The code is fetched again at save time rather than taken from the value
                    ' shown in Text22 at load.
                    codigoDevolucaoCompra = nextId("devolucao_compra")
                    ' Values are positional: code, purchase, date, number, observation, CFOP and a
                    ' final 0. Single quotes are doubled to keep text literals intact, and
                    ' Long.Parse throws on a non-numeric purchase, which the Catch below reports.
                    instrucaoSQL = "insert into devolucao_compra values(" & codigoDevolucaoCompra & "," & Long.Parse(Text4.Text) & ",'" & CvDataFB(Text5.Text) & "','" & Replace(textBox1.Text, "'", "''") & "','" & Replace(Text15.Text, "'", "''") & "','" & Replace(Text6.Text, "'", "''") & "',0);"
                    executarSQL(instrucaoSQL)
                Else
                    ' Only number, observation, date and CFOP are updated; the purchase link stays
                    ' as first saved.
                    instrucaoSQL = "update devolucao_compra set cnumero = '" & Replace(textBox1.Text, "'", "''") & "', cobs = '" & Replace(Text15.Text, "'", "''") & "',ddata = '" & CvDataFB(Text5.Text) & "',ccfop = '" & Replace(Text6.Text, "'", "''") & "' where ncodigo = " & codigoDevolucaoCompra

                    executarSQL(instrucaoSQL)

                End If

                FrmDevolucaoCompra.binclusao = binclusao
                FrmDevolucaoCompra.codigoDaDevolucao = codigoDevolucaoCompra

                FrmDevolucaoCompra.ShowDialog()

                ' The flag is read before Dispose, because the form instance is discarded right
                ' after.
                Dim gravouDevolucao As Boolean = FrmDevolucaoCompra.gravouDevolucao

                FrmDevolucaoCompra.Dispose()

                ' Printing is offered only when the item form reports that it saved.
                If gravouDevolucao Then
                    FrmImpressosDevolucaoCompra.codigoDevolucao = codigoDevolucaoCompra

                    FrmImpressosDevolucaoCompra.ShowDialog()
                    FrmImpressosDevolucaoCompra.Dispose()
                End If

                ' The form closes after the whole chain, whether or not printing ran.
                Me.Close()

            End If

        Catch excecao As Exception
            mostrarErro(excecao)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarBuscaCFOP()
    End Sub

    Private Sub chamarBuscaCFOP()
        FrmConsulta.cTipoConsulta = "cfop"
        FrmConsulta.ShowDialog()
        FrmConsulta.Dispose()

        ' nRetorno is the shared result left by the search form; 0 means nothing was chosen, and
        ' the current CFOP is kept.
        If nRetorno <> 0 Then
            Text6.Text = CStr(nRetorno)
            localizarCFOP()
        End If
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        chamarBuscaCompra()
    End Sub

    Private Sub chamarBuscaCompra()
        ' The flag tells the purchase search it was opened for a return.
        FrmLocalizaCompra.chamadaDevolucao = True
        FrmLocalizaCompra.ShowDialog()
        FrmLocalizaCompra.Dispose()

        If nRetorno <> 0 Then
            Text4.Text = CStr(nRetorno)
            localizarCompra()
        End If
    End Sub

    Private Sub FrmAberturaDevolucaoCompra_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmAberturaDevolucaoCompra_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        If binclusao Then
            Text22.Text = nextId("devolucao_compra")
            Text5.Text = dataAtual()
            Me.ActiveControl = Text4
        Else

            mostrarDados()
            Me.ActiveControl = Text15
            Text15.SelectAll()
        End If
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub

    Private Sub Text4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.Leave
        trata_saida_foco(Text4, 3)
    End Sub

    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating
        ' Non-numeric text, including empty, just clears the purchase fields. A numeric code with
        ' no match keeps focus in the box by cancelling validation.
        If IsNumeric(Text4.Text) Then
            If Not localizarCompra() Then
                msgReg(Text4)
                eventArgs.Cancel = True
                limparCamposCompra()
            End If
        Else
            limparCamposCompra()
        End If

    End Sub

    ''' <summary>
    ''' The observation is cleared too, since it is built from the purchase number and date.
    ''' </summary>
    Private Sub limparCamposCompra()
        Text8.Text = ""
        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text15.Text = ""
    End Sub

    Private Function localizarCompra() As Boolean
        readerCompra = Nothing

        Try
            localizarCompra = False

            ' The joins are written in the WHERE clause, so a purchase lacking a matching
            ' supplier, salesperson or payment condition returns no row and the lookup fails.
            instrucaoSQL = "select compra.cobs,compra.nvalor,compra.cnumero,condicao_pagto.cdescricao,fornecedor.ncodigo as codfor,fornecedor.cfantasia as fornecedor,vendedor.cnome as vendedor,compra.ddata from fornecedor,vendedor,condicao_pagto,compra where condicao_pagto.ncodigo = compra.ncondicao and fornecedor.ncodigo =compra.nfornecedor and vendedor.ncodigo = compra.nvendedor and compra.ncodigo = " & Long.Parse(Text4.Text)

            readerCompra = selecionarSQL(instrucaoSQL)

            If readerCompra.Read Then
                Text8.Text = readerCompra("fornecedor").ToString
                Text1.Text = formatarData(readerCompra("ddata").ToString)
                Text2.Text = readerCompra("cnumero").ToString
                ' The amount is shown as currency with 2 decimals in the current culture.
                Text3.Text = FormatCurrency(readerCompra("nvalor"), 2)

                localizarCompra = True
            End If

            readerCompra.Close()

            ' This runs even when no row was found; the text is then built from whatever Text1 and
            ' Text2 already held.
            preencherObs()

        Catch excecao As Exception
            mostrarErro(excecao)
            If Not readerCompra Is Nothing Then
                readerCompra.Close()
            End If
            ' Any failure, including a non-numeric code rejected by Long.Parse, yields False.
            localizarCompra = False
        End Try
    End Function

    Private Sub Text6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text6.KeyDown
        ' F12 opens the same CFOP search as the button.
        If eventArgs.KeyCode = Keys.F12 Then
            chamarBuscaCFOP()
        End If
    End Sub

    Private Sub Text6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text6.KeyPress
        tratarTextBox(Text6, 3, eventArgs)
    End Sub

    Private Sub Text6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.Leave
        trata_saida_foco(Text6, 3)
    End Sub

    Private Sub Text6_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text6.Validating
        ' An empty CFOP is accepted here and only clears the description.
        If Text6.Text <> "" Then
            If Not localizarCFOP() Then
                msgReg(Text6)
                Text7.Text = ""
                eventArgs.Cancel = True
            End If
        Else
            Text7.Text = ""
        End If
    End Sub

    Private Function localizarCFOP() As Boolean
        readerCfop = Nothing

        Try
            localizarCFOP = False
            ' The CFOP code is compared as text, so it is quoted with single quotes doubled.
            instrucaoSQL = "select cfnome from cfop where cfcod = '" & Replace(Text6.Text, "'", "''") & "'"

            readerCfop = selecionarSQL(instrucaoSQL)

            If readerCfop.Read() Then
                Text7.Text = readerCfop("cfnome").ToString
                localizarCFOP = True
            End If

            readerCfop.Close()

        Catch excecao As Exception
            mostrarErro(excecao)
            If Not readerCfop Is Nothing Then
                readerCfop.Close()
            End If
            localizarCFOP = False
        End Try
    End Function

    Private Sub preencherObs()
        ' For example, Text2 = "4512" produces "...nota fiscal número 4512 de " followed by the
        ' formatted purchase date in Text1.
        Text15.Text = "Devolução parcial referente a nota fiscal número " & Text2.Text & " de " & Text1.Text
    End Sub
End Class
