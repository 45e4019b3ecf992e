' Drives the form where a sale is opened or edited, and then hands it to the sales screen. The
' caller sets binclusao (and codigoVenda when editing) before the form loads. Load either
' pre-fills defaults or reads the stored sale through mostrarDados. The client, authorized-person
' and CFOP lookups fill the read-only name fields and set codigoCliente and isPessoaFisica, which
' the CPF/CNPJ check depends on. CmdOk validates the form, inserts or updates the venda row, opens
' FrmVendas modally, and then, depending on its outcome, records the account situation and offers
' printing.
Imports System.Data.Common
Public Class FrmAberturaVenda
    ''' <summary>
    ''' True for a new sale, False to edit the sale in codigoVenda. The caller must set it before
    ''' the form loads, because Load branches on it.
    ''' </summary>
    Public binclusao As Boolean
    Public carregadoPelaCondicional As Boolean
    ''' <summary>
    ''' The sale being edited. After an insert, CmdOk overwrites it with the newly generated code,
    ''' so FrmVendas and the printing form receive the new sale.
    ''' </summary>
    Public codigoVenda As String
    Private vendaConcluida As Boolean
    Private instrucaoSQL As String
    ''' <summary>
    ''' Shared by mostrarDados and validarDadosCliente. Each lookup below keeps its own reader
    ''' field, and each catch block closes that reader if it was opened.
    ''' </summary>
    Private reader As DbDataReader
    Private readerCliente As DbDataReader
    Private readerAutorizado As DbDataReader
    Private readerCfop As DbDataReader
    ''' <summary>
    ''' Set only when localizarCliente finds a client, so a failed lookup leaves the previous
    ''' client's values in place. Text2Validating relies on this field and isPessoaFisica.
    ''' </summary>
    Private codigoCliente As Integer
    Private isPessoaFisica As Boolean

    Private Sub mostrarDados()
        reader = Nothing
        Try
            Dim cCpfCnpj As String
            cCpfCnpj = ""
            ' valorInteiro normalizes the code before it goes into the SQL text, e.g. "0042"
            ' becomes "42". Non-numeric text throws and ends up in the catch block.
            instrucaoSQL = "select * from venda where ncodigo = " & valorInteiro(codigoVenda)
            reader = selecionarSQL(instrucaoSQL)
            If reader.Read Then
                Text22.Text = reader("nCodigo").ToString
                Text20.Text = formatarData(reader("ddata").ToString)
                ' Assigning Text4 fires Text4_TextChanged, which clears Text17 and Text16. The
                ' authorized code therefore has to be assigned after this line, or it would be
                ' wiped.
                Text4.Text = reader("ncliente").ToString
                ' A stored 0 means no authorized person, so the field is shown empty instead of
                ' "0".
                If CInt(reader("nautorizado")) <> 0 Then
                    Text17.Text = reader("nautorizado").ToString
                Else
                    Text17.Text = ""
                End If
                Text15.Text = reader("cobs").ToString
                Text1.Text = reader("cnumero").ToString
                Text6.Text = reader("ccfop").ToString
                cCpfCnpj = reader("ccnpj_cliente").ToString
            End If
            ' The reader is closed before the lookups run, because each lookup opens its own
            ' query.
            reader.Close()
            localizarCliente()
            localizarAutorizado()
            localizarCFOP()
            ' Assigned after localizarCliente, which overwrites Text2 with the client's registered
            ' document. The document saved with the sale therefore wins. If no sale row was found,
            ' cCpfCnpj is still "" and Text2 ends up empty.
            Text2.Text = cCpfCnpj
        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try
            ' Nothing is saved and the form stays open unless validacao passes and, when the
            ' config flag is on, the client has every required contact field.
            If validacao(Me) Then
                If config.validarDadosClienteAberturaVenda Then
                    If Not validarDadosCliente() Then
                        Exit Sub
                    End If
                End If

                If binclusao Then
                    ' The buyer code is saved only when a name was also found for it, otherwise 0.
                    ' The new code is taken from nextId once and kept for the rest of the sale.
                    Dim novoCodigo As String = nextId("venda")
                    ' The values are positional, so their order must match the column order of the
                    ' venda table. Apostrophes in free-text fields are doubled so they stay inside
                    ' their SQL string literals.
                    instrucaoSQL = "insert into venda values(" & novoCodigo & "," & valorInteiro(Text4.Text) & "," & config.ncodigo_condicao_preco_cheio & "," & If(((Text17.Text <> "") And (Text16.Text <> "")), valorInteiro(Text17.Text), "0") & ",'" & CvDataFB(Text20.Text) _
                            & "','" & TimeOfDay & "',0,'" & Text15.Text.Replace("'", "''") & "','V','" & Text1.Text.Replace("'", "''") & "',0,'" & Text6.Text.Replace("'", "''") & "',0,0,0, " & user.nCodigo & ",'" & Text2.Text.Replace("'", "''") & "', NULL, NULL);"
                    executarSQL(instrucaoSQL)
                    codigoVenda = novoCodigo
                Else
                    instrucaoSQL = "update venda set ncliente = " & valorInteiro(Text4.Text) & ", nautorizado = " & If(((Text17.Text <> "") And (Text16.Text <> "")), valorInteiro(Text17.Text), "0") & ",cobs = '" & Text15.Text.Replace("'", "''") & "',ccfop = '" & Text6.Text.Replace("'", "''") & "', cnumero='" & Text1.Text.Replace("'", "''") & "',ddata = '" & CvDataFB(Text20.Text) & "',ccnpj_cliente = '" & Text2.Text.Replace("'", "''") & "' where ncodigo = " & valorInteiro(codigoVenda)
                    executarSQL(instrucaoSQL)
                    ' Receivables already tied to this sale are moved to the client now chosen,
                    ' keeping them consistent with the updated venda row.
                    instrucaoSQL = "update conta_receber set ncliente = " & valorInteiro(Text4.Text) & " where nvenda = " & valorInteiro(codigoVenda)
                    executarSQL(instrucaoSQL)
                End If

                ' FrmVendas is configured through its public fields before ShowDialog.
                ' concluiuVenda is read right after the dialog returns and before Dispose.
                FrmVendas.binclusao = binclusao
                FrmVendas.ncodigo_da_venda = codigoVenda
                FrmVendas.ShowDialog()
                vendaConcluida = FrmVendas.concluiuVenda
                FrmVendas.Dispose()
                If vendaConcluida Then
                    ' The account situation is only recorded when FrmVendas reports the sale as
                    ' concluded. Otherwise the venda row written above stays as it is.
                    alimentarTabelaSituacaoConta(codigoVenda)
                End If
                ' The print dialog is offered only for a new sale that was concluded. Edited sales
                ' skip it.
                If binclusao And vendaConcluida Then
                    FrmImpressosVenda.codigoDaVenda = codigoVenda
                    FrmImpressosVenda.ShowDialog()
                    FrmImpressosVenda.Dispose()
                End If

                ' The form closes whenever validation passed, whether or not FrmVendas concluded
                ' the sale.
                Me.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the client in Text4 has a non-blank address, phone, e-mail and photo,
    ''' checked in that order. The first blank field stops the check with its own message. Trim
    ''' makes whitespace-only values count as blank.
    ''' </summary>
    Private Function validarDadosCliente() As Boolean
        reader = Nothing
        Try
            instrucaoSQL = "select * from cliente where ncodigo = " & valorInteiro(Text4.Text)
            reader = selecionarSQL(instrucaoSQL)
            ' The result of Read is not checked. If no client row exists, reading the columns
            ' throws, and the catch block shows the error and returns False.
            reader.Read()
            If reader("cendereco").ToString.Trim() = "" Then
                MsgBox("Não é possível começar a venda. O cliente não possui endereço!", MsgBoxStyle.Information, "GarmeMex")
                validarDadosCliente = False
            ElseIf reader("cfone").ToString.Trim() = "" Then
                MsgBox("Não é possível começar a venda. O cliente não possui fone!", MsgBoxStyle.Information, "GarmeMex")
                validarDadosCliente = False
            ElseIf reader("cemail").ToString.Trim() = "" Then
                MsgBox("Não é possível começar a venda. O cliente não possui e-mail!", MsgBoxStyle.Information, "GarmeMex")
                validarDadosCliente = False
            ElseIf reader("cfoto").ToString.Trim() = "" Then
                MsgBox("Não é possível começar a venda. O cliente não possui foto!", MsgBoxStyle.Information, "GarmeMex")
                validarDadosCliente = False
            Else
                validarDadosCliente = True
            End If
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
            Return False
        End Try
    End Function

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarPesquisaAutorizados()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        chamarPesquisaCFOP()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        chamarPesquisaCliente()
    End Sub

    Private Sub FrmAberturaVenda_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub Text20_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text20.KeyPress
        tratarTextBox(Text20, 1, eventArgs)
    End Sub

    Private Sub Text20_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text20.Leave
        trata_saida_foco(Text20, 1)
    End Sub

    Private Sub Text6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text6.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then
            chamarPesquisaCFOP()
        End If
    End Sub

    Private Sub Text6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text6.KeyPress
        tratarTextBox(Text6, 3, eventArgs)
    End Sub

    Private Sub Text6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.Leave
        trata_saida_foco(Text6, 3)
    End Sub

    Private Sub Text6_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text6.Validating
        localizarCFOP()
    End Sub

    ''' <summary>
    ''' CentralizaForm and Limpa_Text run first, so every field starts empty before the defaults or
    ''' the stored sale are filled in.
    ''' </summary>
    Private Sub FrmAberturaVenda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        If binclusao Then
            ' A new sale starts with the configured CFOP, and its name is looked up at once so
            ' Text7 matches it.
            Text6.Text = config.codigoCfop
            localizarCFOP()
            Text20.Text = dataAtual()
            ' This is only a preview of the next code. CmdOk calls nextId again, and the value
            ' returned there is the one saved.
            Text22.Text = nextId("venda")
        Else
            mostrarDados()
        End If
        ' Disabling Command2 as well blocks the CFOP search button, so the F12 key on the disabled
        ' Text6 is the only other entry point, and it is also unreachable.
        If Not config.permitirAlterarCfop Then
            Text6.Enabled = False
            Text7.Enabled = False
            Command2.Enabled = False
        End If
        If Not config.permitirAlterarNumeroNotaVenda Then
            Text1.Enabled = False
        End If
        If Not config.habiliarDataVenda Then
            Text20.Enabled = False
        End If
        ' New sales put the cursor on the client code with its text selected. Edits put it on OK,
        ' since the data is already filled in.
        If binclusao Then
            Me.ActiveControl = Text4
            Text4.SelectAll()
        Else
            Me.ActiveControl = CmdOk
        End If
    End Sub

    Private Sub Text17_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text17.Validating
        'validar autorizado de acordo com a situação cadastrada no sistema.
        If localizarAutorizado() Then
            ' Cancel keeps focus in the field when analisarSituacaoAutorizado rejects the person.
            ' If no authorized person is found, validation passes with Text16 left empty.
            eventArgs.Cancel = Not analisarSituacaoAutorizado(Text4.Text, Text17.Text)
        End If
    End Sub

    Private Sub Text17_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text17.KeyPress
        tratarTextBox(Text17, 3, eventArgs)
    End Sub

    Private Sub Text17_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text17.Leave
        trata_saida_foco(Text17, 3)
    End Sub

    Private Sub Text17_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text17.KeyDown
        Select Case eventArgs.KeyCode
            Case Keys.F12
                chamarPesquisaAutorizados()
            Case Keys.F11
                ' F11 only opens the registration of a new authorized person when a client has
                ' been found, because Text8 is filled only by a successful client lookup. The
                ' client code is passed to that form.
                If (Text4.Text <> "") And (Text8.Text <> "") Then
                    FrmCadAutorizado.binclusao = True
                    FrmCadAutorizado.nCodigo = Text4.Text
                    FrmCadAutorizado.ShowDialog()
                    FrmCadAutorizado.Dispose()
                End If
        End Select
    End Sub

    Private Sub Text4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown
        Select Case eventArgs.KeyCode
            Case Keys.F12
                chamarPesquisaCliente()
            Case Keys.F11
                ' F11 opens client registration only for users holding that permission.
                If possuiPermissao("Cadastros", "Cadastrar cliente") Then
                    FrmCadClientes.binclusao = True
                    FrmCadClientes.ShowDialog()
                    FrmCadClientes.Dispose()
                End If
        End Select
    End Sub

    Private Sub Text4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.TextChanged
        ' Authorized people belong to a specific client (the lookup filters on ncliente), so any
        ' change to the client code invalidates both fields.
        Text17.Text = ""
        Text16.Text = ""
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub

    Private Sub Text4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.Leave
        trata_saida_foco(Text4, 3)
    End Sub

    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating
        ' The extra valida_cliente check, which can keep focus in the field, applies only to new
        ' sales and only to clients that were found.
        If localizarCliente() Then
            If binclusao Then
                eventArgs.Cancel = Not valida_cliente(Text4.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when Text4 is numeric and matches a client row whose csituacao_registro is
    ''' 'D'. Otherwise the client-related fields are cleared and False is returned.
    ''' </summary>
    Private Function localizarCliente() As Boolean
        readerCliente = Nothing
        Try
            localizarCliente = False
            If IsNumeric(Text4.Text) Then
                instrucaoSQL = "select ncodigo,nfisica_juridica,ccnpj,cobs,cfantasia,nlimite from cliente where ncodigo = " & valorInteiro(Text4.Text) & " and csituacao_registro = 'D'"
                readerCliente = selecionarSQL(instrucaoSQL)
                If readerCliente.Read Then
                    Text8.Text = readerCliente("cfantasia").ToString
                    Text2.Text = readerCliente("ccnpj").ToString
                    codigoCliente = CInt(readerCliente("ncodigo"))
                    ' nfisica_juridica = 0 is read as an individual. Client code 1 always keeps
                    ' the "CPF" label, while other clients get "CPF" or "CNPJ" from this flag. For
                    ' example, client 7 with nfisica_juridica = 1 shows "CNPJ".
                    isPessoaFisica = (CInt(readerCliente("nfisica_juridica")) = 0)
                    localizarCliente = True
                    Label1.Text = "CPF"
                    If codigoCliente <> 1 Then
                        If isPessoaFisica Then
                            Label1.Text = "CPF"
                        Else
                            Label1.Text = "CNPJ"
                        End If
                    End If
                Else
                    limparCamposCliente()
                End If
                readerCliente.Close()
            Else
                limparCamposCliente()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If readerCliente IsNot Nothing Then readerCliente.Close()
            Return False
        End Try
    End Function

    Private Sub limparCamposCliente()
        Text8.Text = ""
        Text17.Text = ""
        Text16.Text = ""
        Text2.Text = ""
    End Sub

    ''' <summary>
    ''' CLng turns the text into a whole number, so leading zeros and surrounding spaces disappear
    ''' from the SQL text. Text that cannot be converted throws, and the caller's catch block
    ''' handles it.
    ''' </summary>
    Private Function valorInteiro(ByVal texto As String) As String
        Return CLng(texto).ToString()
    End Function

    ''' <summary>
    ''' Returns True only when the authorized code exists for the current client. When no client is
    ''' loaded, Text16 is left untouched and False is returned.
    ''' </summary>
    Private Function localizarAutorizado() As Boolean
        readerAutorizado = Nothing
        Try
            localizarAutorizado = False
            If (Text4.Text <> "") And (Text8.Text <> "") Then
                If IsNumeric(Text17.Text) Then
                    instrucaoSQL = "select cnome,nsituacao from autorizado where ncodigo = " & valorInteiro(Text17.Text) & " and ncliente = " & valorInteiro(Text4.Text)
                    readerAutorizado = selecionarSQL(instrucaoSQL)
                    If readerAutorizado.Read Then
                        localizarAutorizado = True
                        Text16.Text = readerAutorizado("cNome").ToString
                    Else
                        Text16.Text = ""
                    End If
                    readerAutorizado.Close()
                Else
                    Text16.Text = ""
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If readerAutorizado IsNot Nothing Then readerAutorizado.Close()
            Return False
        End Try
    End Function

    Private Sub localizarCFOP()
        readerCfop = Nothing
        Try
            ' An empty CFOP field skips the query and leaves Text7 holding its previous value.
            If Text6.Text <> "" Then
                instrucaoSQL = "select cfnome from cfop where cfcod = '" & Text6.Text.Replace("'", "''") & "'"
                readerCfop = selecionarSQL(instrucaoSQL)
                If readerCfop.Read Then
                    Text7.Text = readerCfop("cfnome").ToString
                Else
                    Text7.Text = ""
                End If
                readerCfop.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If readerCfop IsNot Nothing Then readerCfop.Close()
        End Try
    End Sub

    Private Sub chamarPesquisaAutorizados()
        If (Text4.Text <> "") And (Text8.Text <> "") Then
            FrmConsulta.codigoCliente = Text4.Text
            FrmConsulta.cTipoConsulta = "Autorizados"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            ' nRetorno is read after the dialog closes, and any nonzero value is taken as a
            ' selection. Zero leaves the field unchanged.
            If nRetorno <> 0 Then
                Text17.Text = CStr(nRetorno)
                Text17.Focus()
                localizarAutorizado()
            End If
        End If
    End Sub

    Private Sub chamarPesquisaCFOP()
        FrmConsulta.cTipoConsulta = "cfop"
        FrmConsulta.ShowDialog()
        FrmConsulta.Dispose()
        If nRetorno <> 0 Then
            ' The selected number is written as text, and the CFOP lookup matches it against cfcod
            ' as a string.
            Text6.Text = CStr(nRetorno)
            localizarCFOP()
        End If
    End Sub

    Private Sub chamarPesquisaCliente()
        FrmConsultaClientes.bChamadaDoCadastro = False
        FrmConsultaClientes.ShowDialog()
        FrmConsultaClientes.Dispose()
        If nRetorno <> 0 Then
            ' Assigning Text4 fires Text4_TextChanged, clearing the authorized fields before the
            ' new client is looked up.
            Text4.Text = CStr(nRetorno)
            Text4.Focus()
            localizarCliente()
        End If
    End Sub

    ''' <summary>
    ''' A document that fails its check is cleared rather than kept, and Cancel is never set, so
    ''' focus can always leave. Clients other than 1 are checked by the type recorded by
    ''' localizarCliente. For client 1, the document's own shape (isCampoCPF or isCampoCNPJ) decides
    ''' the check, and text that is neither is cleared.
    ''' </summary>
    Private Sub Text2Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles Text2.Validating
        If codigoCliente <> 1 Then
            If isPessoaFisica Then
                If Not validarCPF(Text2.Text) Then
                    Text2.Text = ""
                    Exit Sub
                End If
            Else
                If Not validarCNPJ(Text2.Text) Then
                    Text2.Text = ""
                    Exit Sub
                End If
            End If
        Else
            If isCampoCPF(Text2.Text) Then
                If Not validarCPF(Text2.Text) Then
                    Text2.Text = ""
                    Exit Sub
                End If
            ElseIf isCampoCNPJ(Text2.Text) Then
                If Not validarCNPJ(Text2.Text) Then
                    Text2.Text = ""
                    Exit Sub
                End If
            Else
                Text2.Text = ""
            End If
        End If
    End Sub

End Class
