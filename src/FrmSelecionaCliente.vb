''' <summary>
''' Lets the user pick a client by code, either typed into Text4 or chosen through the client search
''' dialog. Each lookup fills Text8 with the client's cfantasia, matching only rows whose
''' csituacao_registro is 'D'. OK requires the user's permission and both fields filled, then stores
''' the code in nCodigo and closes the form. The caller reads nCodigo afterwards, and an empty value
''' means nothing was chosen.
''' </summary>
Public Class FrmSelecionaCliente
    Public nCodigo As String

    Dim reader As Common.DbDataReader
    Dim instrucaoSQL As String


    Private Sub CmdOk_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles CmdOk.Click
        If possuiPermissao("Financeiros", "Consultar ficha do cliente") Then
            ' Text8 is cleared whenever a lookup fails, so a filled Text8 shows that the code in
            ' Text4 was matched.
            If Text4.Text <> "" And Text8.Text <> "" Then
                nCodigo = Text4.Text
                Me.Close()
            Else
                MsgBox("Informe o cliente!", vbInformation, "Controle de lojas")
            End If
        End If
    End Sub

    Private Sub CmdSair_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command3_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Command3.Click
        chamarBuscaCliente()
    End Sub

    Private Sub chamarBuscaCliente()
        My.Forms.FrmConsultaClientes.bChamadaDoCadastro = False
        My.Forms.FrmConsultaClientes.ShowDialog()
        My.Forms.FrmConsultaClientes.Dispose()
        ' A nonzero nRetorno after the dialog closes is taken as the picked code; zero leaves both
        ' fields unchanged.
        If nRetorno <> 0 Then
            Text4.Text = CStr(nRetorno)
            localizarCliente()
        End If
    End Sub

    Private Sub FrmSelecionaCliente_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub


    Private Sub FrmSelecionaCliente_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        ' Cleared on every load so that closing through Sair or the window leaves nCodigo empty.
        nCodigo = ""
    End Sub

    Private Sub Text4_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then
            chamarBuscaCliente()
        End If
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub
    Private Sub Text4_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Text4.Leave
        trata_saida_foco(Text4, 3)
    End Sub

    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating
        If IsNumeric(Text4.Text) Then
            If Not localizarCliente() Then
                Text8.Text = ""
                msgReg(Text4)
                ' Cancelling keeps focus in Text4 until a matching code is typed or the text is no
                ' longer numeric.
                eventArgs.Cancel = True
            End If
        Else
            Text8.Text = ""
        End If
    End Sub

    Private Function localizarCliente() As Boolean
        reader = Nothing
        Try
            localizarCliente = False
            ' Invariant culture writes the decimal with a dot whatever the machine's locale, so
            ' "12" becomes 12 in the SQL text.
            instrucaoSQL = "select cfantasia from cliente where ncodigo = " & CDec(Text4.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " and csituacao_registro = 'D'"
            reader = selecionarSQL(instrucaoSQL)
            If reader.Read() Then
                Text8.Text = reader("cfantasia").ToString()
                localizarCliente = True
            End If
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
            ' On failure the reader is closed if it was opened, and the lookup reports False.
            If Not (reader Is Nothing) Then
                reader.Close()
            End If
            localizarCliente = False
        End Try
    End Function

End Class
