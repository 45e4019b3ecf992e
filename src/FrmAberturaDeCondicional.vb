Option Strict Off
Option Explicit On
Imports System.Windows.Forms
''' <summary>
''' Form that opens or edits a record in the prova table. In inclusion mode a new code is shown;
''' otherwise an existing row is loaded. On OK the header row is written and its code is handed to
''' FrmProva, and then to FrmImpressosCondicional when FrmProva reports it saved. Each lookup
''' (customer, authorized person, payment condition, employee) pairs a code box with a name box that
''' a localizar function fills, with F12 to search and F11 to register.
''' </summary>
Public Class FrmAberturaDeCondicional

    ''' <summary>
    ''' Set by the caller before the form is shown. True selects the insert path in Load and CmdOk.
    ''' False requires codigoProva to already hold the code of an existing row.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Concatenated straight into SQL text, so it must hold a numeric code. In insert mode CmdOk
    ''' overwrites it with a fresh nextId value before saving.
    ''' </summary>
    Public codigoProva As String
    ''' <summary>
    ''' Filled by mostrarDados from the row's nvenda column. An empty string or "0" makes
    ''' Label17_Click do nothing.
    ''' </summary>
    Public nvenda As String
    ''' <summary>
    ''' Copied from FrmProva.gravouCondicional; it decides whether the print dialog follows.
    ''' </summary>
    Private gravou As Boolean

    ''' <summary>
    ''' Each lookup has its own reader, so its Catch closes only the reader it opened.
    ''' </summary>
    Private readerProva As Common.DbDataReader
    Private readerCliente As Common.DbDataReader
    Private readerAutorizado As Common.DbDataReader
    Private readerCondicao As Common.DbDataReader
    Private readerFuncionario As Common.DbDataReader
    Private readerVenda As Common.DbDataReader

    ''' <summary>
    ''' Shared SQL buffer, overwritten by every query and command in the form.
    ''' </summary>
    Private instrucaoSQL As String

    ''' <summary>
    ''' Loads one prova row into the boxes. The Read result is not checked, so a missing code makes
    ''' Item throw, and the Catch reports it.
    ''' </summary>
    Private Sub mostrarDados()
        readerProva = Nothing

        Try
            instrucaoSQL = "select * from prova where ncodigo = " + codigoProva
            readerProva = selecionarSQL(instrucaoSQL)
            readerProva.Read()

            Text14.Text = readerProva.Item("nCodigo").ToString
            Text4.Text = readerProva.Item("ncliente").ToString
            ' An nautorizado of 0 leaves the code box empty, so localizarAutorizado clears the
            ' name box instead of searching for code 0.
            If CInt(readerProva.Item("nautorizado")) <> 0 Then
                Text17.Text = readerProva.Item("nautorizado").ToString
            Else
                Text17.Text = ""
            End If
            Text15.Text = readerProva.Item("cobs").ToString
            Text6.Text = readerProva.Item("ncondicao_pagto").ToString
            Text19.Text = readerProva.Item("cconferente").ToString
            Text12.Text = readerProva.Item("nFuncionario").ToString

            ' For example, nvenda 152 gives "Venda n.º 152", and 0 gives the no-sale text. The raw
            ' value is kept as a string either way, so Label17_Click can compare it with "0".
            If CInt(readerProva.Item("nvenda")) = 0 Then
                Label17.Text = "Sem movimento de venda"
            Else
                Label17.Text = "Venda n.º " + readerProva.Item("nvenda").ToString
            End If
            nvenda = readerProva.Item("nvenda").ToString

            ' Closed before the four lookups below, each of which opens its own reader.
            readerProva.Close()

            ' The customer lookup must come first, because localizarAutorizado only searches when
            ' the customer name box Text8 is filled.
            Call localizarCliente()
            Call localizarAutorizado()
            Call localizarCondicao()
            Call localizarFuncionario()
        Catch ex As Exception
            mostrarErro(ex)

            If Not readerProva Is Nothing Then
                readerProva.Close()
            End If
        End Try

    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click

        Try

            ' When validacao rejects the form, nothing is written and the form stays open.
            If validacao(Me) Then

                If binclusao Then
                    codigoProva = nextId("prova")
                    ' Values are positional, so they must follow the table's column order. The
                    ' ternary If evaluates CLng(Text17) only when both the code and the resolved
                    ' name are filled; otherwise 0 is stored. Single quotes are doubled in the
                    ' free-text fields. The due date is today plus config.nprazo_prova days, e.g.
                    ' a term of 7 gives today + 7. A non-numeric customer, employee or condition
                    ' code makes CLng throw, and the outer Catch reports it.
                    instrucaoSQL = "insert into prova values(" _
                                        & codigoProva & "," _
                                        & CLng(Text4.Text).ToString & "," _
                                        & If(Text17.Text <> "" And Text16.Text <> "", CLng(Text17.Text), 0L).ToString & ",'" _
                                        & CvDataFB(Today) & "','" _
                                        & TimeOfDay & "',0,'" _
                                        & Replace(Text15.Text, "'", "''") & "','','" _
                                        & CvDataFB(DateAdd(DateInterval.Day, config.nprazo_prova, Today)) & "'," _
                                        & CLng(Text12.Text).ToString & "," _
                                        & CLng(Text6.Text).ToString & ",'" _
                                        & Replace(Text19.Text, "'", "''") & "',0,0)"

                    executarSQL(instrucaoSQL)

                Else
                    ' Only the editable columns change. Dates, time and the sale link keep their
                    ' stored values.
                    instrucaoSQL = "update prova set " _
                                        & "ncliente =  " & CLng(Text4.Text).ToString & "," _
                                        & "nautorizado = " & If(Text17.Text <> "" And Text16.Text <> "", CLng(Text17.Text), 0L).ToString & "," _
                                        & "cobs = '" & Replace(Text15.Text, "'", "''") & "'," _
                                        & "nfuncionario = " & CLng(Text12.Text).ToString & "," _
                                        & "ncondicao_pagto = " & CLng(Text6.Text).ToString & ", " _
                                        & "cconferente = '" & Replace(Text19.Text, "'", "''") & "' " _
                                        & "where ncodigo = " & codigoProva

                    executarSQL(instrucaoSQL)

                End If

                ' Text1 holds the ncorrecao value put there by localizarCondicao, or "0" when the
                ' condition was not found.
                FrmProva.binclusao = binclusao
                FrmProva.ncodigo_da_prova = codigoProva
                FrmProva.correcao = Text1.Text
                FrmProva.ShowDialog()

                ' The flag is read before Dispose releases the dialog.
                gravou = FrmProva.gravouCondicional

                FrmProva.Dispose()

                If gravou Then

                    FrmImpressosCondicional.codigoCondicional = codigoProva
                    FrmImpressosCondicional.ShowDialog()
                    FrmImpressosCondicional.Dispose()

                End If


                ' The form closes after a save whether or not FrmProva saved, since the prova row
                ' has already been written.
                Me.Close()


            End If

        Catch ex As Exception
            mostrarErro(ex)
        End Try

    End Sub


    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarBuscaAutorizado()
    End Sub
    ''' <summary>
    ''' Authorized persons are listed per customer, so the search opens only when a customer code
    ''' and its resolved name are present. After the dialog, a nonzero nRetorno becomes the new
    ''' code.
    ''' </summary>
    Private Sub chamarBuscaAutorizado()
        If Text4.Text <> "" And Text8.Text <> "" Then
            FrmConsulta.codigoCliente = Text4.Text
            FrmConsulta.cTipoConsulta = "Autorizados"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()

            If nRetorno <> 0 Then
                Text17.Text = nRetorno
                Call localizarAutorizado()
                Text17.Focus()
            End If
        End If

    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        chamarBuscaFuncionario()
    End Sub
    ''' <summary>
    ''' Unlike the authorized search, this one has no filter. A nonzero nRetorno after the dialog is
    ''' copied into the code box and resolved.
    ''' </summary>
    Private Sub chamarBuscaFuncionario()
        FrmConsulta.cTipoConsulta = "Funcionarios"
        FrmConsulta.ShowDialog()
        FrmConsulta.Dispose()

        If nRetorno <> 0 Then
            Text12.Text = nRetorno
            Call localizarFuncionario()
        End If
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        chamarBuscaCliente()
    End Sub
    ''' <summary>
    ''' Assigning Text4 fires Text4_TextChanged, which blanks the authorized fields, so a newly
    ''' picked customer never keeps the previous customer's authorized person.
    ''' </summary>
    Private Sub chamarBuscaCliente()
        FrmConsultaClientes.bChamadaDoCadastro = False
        FrmConsultaClientes.ShowDialog()
        FrmConsultaClientes.Dispose()

        If nRetorno <> 0 Then
            Text4.Text = nRetorno
            Call localizarCliente()
            Text4.Focus()
        End If

    End Sub
    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        chamarBuscaCondicoes()

    End Sub
    Private Sub chamarBuscaCondicoes()
        FrmConsulta.cTipoConsulta = "Condições"
        FrmConsulta.ShowDialog()
        FrmConsulta.Dispose()

        If nRetorno <> 0 Then
            Text6.Text = nRetorno
            Call localizarCondicao()
            Text6.Focus()
        End If
    End Sub

    Private Sub FrmAberturaDeCondicional_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Call tratarTeclas(eventArgs)
    End Sub

    ''' <summary>
    ''' Order matters here. The default payment condition from config is resolved first, so Text9
    ''' and Text1 are filled even in insert mode. In edit mode mostrarDados then overwrites Text6
    ''' and resolves it again.
    ''' </summary>
    Private Sub FrmAberturaDeCondicional_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Call Limpa_Text(Me)

        Text6.Text = CStr(config.ncodigo_condicao_preco_cheio)

        Call localizarCondicao()

        If binclusao Then
            ' Only a displayed code. CmdOk calls nextId again at save time, and that later value
            ' is what gets written.
            Text14.Text = nextId("prova")
        Else
            mostrarDados()

        End If

        Me.ActiveControl = Text4
        Text4.SelectAll()

    End Sub

    ''' <summary>
    ''' Opens the linked sale when one exists and the user has the "Consultar vendas" permission.
    ''' Without the permission the handler exits silently.
    ''' </summary>
    Private Sub Label17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label17.Click

        readerVenda = Nothing

        Try

            If nvenda <> "" And nvenda <> "0" Then
                If possuiPermissao("Movimentações", "Consultar vendas") = False Then
                    Exit Sub
                End If

                ' Counting rows confirms the sale still exists before the sales form is opened on
                ' it.
                instrucaoSQL = "select count(*) from venda where ncodigo = " + nvenda

                readerVenda = selecionarSQL(instrucaoSQL)
                readerVenda.Read()

                ni = CInt(readerVenda.Item("Count"))

                readerVenda.Close()

                ' A count of zero shows a message instead of opening the sales form.
                If ni > 0 Then
                    ' This form is closed first, so only the sales dialog remains open.
                    Me.Close()

                    FrmVendas.binclusao = False
                    FrmVendas.ncodigo_da_venda = nvenda
                    FrmVendas.ShowDialog()
                    FrmVendas.Dispose()
                Else
                    MsgBox("Não foi possivel carregar essa venda!", MsgBoxStyle.Information, "Controle de lojas")
                End If


            End If
        Catch ex As Exception
            mostrarErro(ex)

            If Not readerVenda Is Nothing Then
                readerVenda.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' F12 searches employees. F11 opens a blank employee registration when the permission allows,
    ''' but the new employee's code is not copied back into this box.
    ''' </summary>
    Private Sub Text12_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text12.KeyDown

        Dim KeyCode As Integer = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.F12 Then
            chamarBuscaFuncionario()
        ElseIf KeyCode = System.Windows.Forms.Keys.F11 Then
            If possuiPermissao("Cadastros", "Cadastrar funcionários") Then
                FrmCadFuncionario.binclusao = True
                FrmCadFuncionario.ShowDialog()
                FrmCadFuncionario.Dispose()

            End If

        End If

    End Sub

    Private Sub Text12_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text12.KeyPress
        Call tratarTextBox(Text12, 3, eventArgs)
    End Sub

    ''' <summary>
    ''' Never cancels, so an unknown employee code just leaves the name box empty.
    ''' </summary>
    Private Sub Text12_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text12.Validating
        Call localizarFuncionario()
    End Sub

    ''' <summary>
    ''' Returns True only when a row is found. Non-numeric text clears the name without running a
    ''' query. Errors are reported and return False.
    ''' </summary>
    Private Function localizarFuncionario() As Boolean
        readerFuncionario = Nothing

        Try

            localizarFuncionario = False

            If IsNumeric(Text12.Text) Then

                instrucaoSQL = "select cnome from funcionario where ncodigo = " + Text12.Text
                readerFuncionario = selecionarSQL(instrucaoSQL)

                If readerFuncionario.Read Then
                    Text11.Text = readerFuncionario.Item("cnome").ToString
                    localizarFuncionario = True
                Else
                    Text11.Text = ""
                End If

                readerFuncionario.Close()

            Else
                Text11.Text = ""
            End If

        Catch ex As Exception
            mostrarErro(ex)

            If Not readerFuncionario Is Nothing Then
                readerFuncionario.Close()
            End If

            localizarFuncionario = False

        End Try

    End Function

    Private Sub Text17_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text17.KeyPress
        Call tratarTextBox(Text17, 3, eventArgs)
    End Sub

    Private Sub Text17_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text17.Leave
        Call trata_saida_foco(Text17, 3)
    End Sub

    ''' <summary>
    ''' F12 searches payment conditions. F11 opens a blank registration when the user has
    ''' permission.
    ''' </summary>
    Private Sub Text6_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text6.KeyDown

        Dim KeyCode As Integer = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.F12 Then
            chamarBuscaCondicoes()
        ElseIf KeyCode = System.Windows.Forms.Keys.F11 Then
            If possuiPermissao("Cadastros", "Cadastrar condições de pagamento") Then
                FrmCadCondicaoPagto.binclusao = True
                FrmCadCondicaoPagto.ShowDialog()
                FrmCadCondicaoPagto.Dispose()

            End If

        End If

    End Sub

    Private Sub Text6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text6.KeyPress
        Call tratarTextBox(Text6, 3, eventArgs)
    End Sub

    Private Sub Text6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.Leave


        Call trata_saida_foco(Text6, 3)

    End Sub

    ''' <summary>
    ''' Never cancels. An unknown condition leaves the description empty and the correction at "0".
    ''' </summary>
    Private Sub Text6_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text6.Validating
        Call localizarCondicao()
    End Sub
    ''' <summary>
    ''' Besides the description, this fills Text1 with the condition's ncorrecao value, which CmdOk
    ''' passes to FrmProva. For example, a condition code with no row gives Text9 "" and Text1 "0",
    ''' so FrmProva still receives numeric text.
    ''' </summary>
    Private Function localizarCondicao() As Boolean
        readerCondicao = Nothing

        Try

            localizarCondicao = False

            If IsNumeric(Text6.Text) Then

                instrucaoSQL = "select * from condicao_pagto where ncodigo = " + Text6.Text
                readerCondicao = selecionarSQL(instrucaoSQL)


                If readerCondicao.Read Then
                    Text9.Text = readerCondicao.Item("cdescricao").ToString()
                    Text1.Text = readerCondicao.Item("ncorrecao").ToString()
                    localizarCondicao = True
                Else
                    Text9.Text = ""
                    Text1.Text = "0"
                End If

                readerCondicao.Close()

            Else
                Text9.Text = ""
                Text1.Text = "0"
            End If

        Catch ex As Exception
            mostrarErro(ex)

            If Not readerCondicao Is Nothing Then
                readerCondicao.Close()
            End If

            localizarCondicao = False

        End Try

    End Function

    ''' <summary>
    ''' F11 works only with a resolved customer. The registration form receives the customer code
    ''' with its own customer box disabled, so the new authorized person belongs to this customer.
    ''' </summary>
    Private Sub Text17_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text17.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.F12 Then
            Call chamarBuscaAutorizado()
        ElseIf KeyCode = System.Windows.Forms.Keys.F11 And Text4.Text <> "" And Text8.Text <> "" Then
            FrmCadAutorizado.binclusao = True
            FrmCadAutorizado.nCodigo = Text4.Text
            FrmCadAutorizado.Text4.Enabled = False
            FrmCadAutorizado.ShowDialog()
            FrmCadAutorizado.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Cancels only when the authorized person exists and analisarSituacaoAutorizado returns False.
    ''' An unknown code passes with an empty name, and CmdOk then stores 0.
    ''' </summary>
    Private Sub Text17_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text17.Validating

        If localizarAutorizado() Then
            eventArgs.Cancel = Not analisarSituacaoAutorizado(Text4.Text, Text17.Text)
        End If

    End Sub

    ''' <summary>
    ''' Matches on both the authorized code and the customer code, so a code from another customer
    ''' is not found. When no customer is resolved, it returns False and leaves Text16 as it was.
    ''' </summary>
    Private Function localizarAutorizado() As Boolean
        readerAutorizado = Nothing

        Try

            localizarAutorizado = False

            If Text4.Text <> "" And Text8.Text <> "" Then
                If IsNumeric(Text17.Text) Then

                    instrucaoSQL = "select cnome from autorizado where ncodigo = " + Text17.Text + " and ncliente = " + Text4.Text
                    readerAutorizado = selecionarSQL(instrucaoSQL)

                    If readerAutorizado.Read Then
                        localizarAutorizado = True
                        Text16.Text = readerAutorizado.Item("cnome").ToString()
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
            If Not readerAutorizado Is Nothing Then
                readerAutorizado.Close()
            End If

            localizarAutorizado = False

        End Try
    End Function

    ''' <summary>
    ''' Existence is checked in both modes, but valida_cliente runs only when inserting. An edited
    ''' record may keep a customer that check would reject.
    ''' </summary>
    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating

        If localizarCliente() Then
            If binclusao Then
                eventArgs.Cancel = Not valida_cliente(Text4.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only customers whose csituacao_registro is 'D' are accepted. A miss or non-numeric input
    ''' clears the customer name and both authorized fields.
    ''' </summary>
    Private Function localizarCliente() As Boolean
        readerCliente = Nothing

        Try

            localizarCliente = False

            If IsNumeric(Text4.Text) Then

                instrucaoSQL = "select cfantasia from cliente where ncodigo = " + Text4.Text + " and csituacao_registro = 'D' "
                readerCliente = selecionarSQL(instrucaoSQL)


                If readerCliente.Read Then
                    Text8.Text = readerCliente.Item("cfantasia").ToString
                    localizarCliente = True
                Else
                    Call limparCamposCliente()
                End If

                readerCliente.Close()

            Else
                Call limparCamposCliente()
            End If

        Catch ex As Exception
            mostrarErro(ex)

            If Not readerCliente Is Nothing Then
                readerCliente.Close()
            End If

            localizarCliente = False

        End Try

    End Function

    Private Sub limparCamposCliente()
        Text8.Text = ""
        Text17.Text = ""
        Text16.Text = ""
    End Sub

    ''' <summary>
    ''' This fires on every change, including the assignments in mostrarDados. That is harmless
    ''' there because Text4 is set before Text17, so the loaded authorized code is written after the
    ''' clearing.
    ''' </summary>
    Private Sub Text4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.TextChanged
        Text17.Text = ""
        Text16.Text = ""

    End Sub
    ''' <summary>
    ''' F12 searches customers. F11 opens a blank customer registration when the permission allows.
    ''' </summary>
    Private Sub Text4_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown

        Dim KeyCode As Integer = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.F12 Then
            chamarBuscaCliente()
        ElseIf KeyCode = System.Windows.Forms.Keys.F11 Then
            If possuiPermissao("Cadastros", "Cadastrar cliente") Then
                FrmCadClientes.binclusao = True
                FrmCadClientes.ShowDialog()
                FrmCadClientes.Dispose()
            End If

        End If

    End Sub
    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        Call tratarTextBox(Text4, 3, eventArgs)
    End Sub

    Private Sub Text4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.Leave
        Call trata_saida_foco(Text4, 3)
    End Sub

End Class
