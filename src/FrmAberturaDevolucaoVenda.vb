Imports System.Data.Common
Public Class FrmAberturaDevolucaoVenda

    ''' <summary>
    ''' True opens a new return of a sale; False opens the return whose code is in
    ''' codigoDevolucaoVenda. Either way Ok saves the heading and hands on to FrmDevolucaoVenda for
    ''' the returned pieces.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Read as an integer by mostrarDados and the update. On an insert it is replaced by nextId's
    ''' code, so FrmDevolucaoVenda receives the saved code.
    ''' </summary>
    Public codigoDevolucaoVenda As String

    ' Client credited when the return was loaded, so a change of client moves the credit.
    Dim credorAnterior As String = ""


    ''' <summary>
    ''' Loads an existing return. The stored creditor is copied into credorAnterior before the user
    ''' can edit Text6, so CmdOk_Click can tell whether the creditor changed.
    ''' </summary>
    Private Sub mostrarDados()
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select * from devolucao_venda where ncodigo = @p0", CInt(codigoDevolucaoVenda)).ExecuteReader()
            reader.Read()
            Text2.Text = reader("ncodigo").ToString
            Text4.Text = reader("nvenda").ToString
            Text5.Text = formatarData(reader("ddata").ToString)
            Text9.Text = reader("cnumero").ToString
            Text6.Text = reader("ncliente_credor").ToString
            reader.Close()

            credorAnterior = Text6.Text
            ' With binclusao False, localizarVenda never overwrites Text6, so the stored creditor
            ' remains even when it differs from the buyer.
            localizarVenda()
            localizarCredor()

            ' The pieces returned belong to the sale, so the sale can no longer be changed.
            Text4.Enabled = False
            Command3.Enabled = False
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the heading, moves the credit between clients when the creditor changed, and then
    ''' opens FrmDevolucaoVenda modally. The form closes only after that dialog returns.
    ''' </summary>
    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' The permission check applies only to changing a return, and runs before any
            ' connection is opened.
            If Not binclusao AndAlso Not possuiPermissao("Movimentação", "Alterar devolução de venda") Then Exit Sub

            ' An empty creditor is stored as NULL; otherwise the code is stored as an integer.
            Dim credor As Object = If(Text6.Text = "", CObj(DBNull.Value), CObj(CInt(Text6.Text)))
            conexao = getConexao()

            If binclusao Then
                codigoDevolucaoVenda = nextId("devolucao_venda")
                ' A new return starts with nvalor 0, and no client balance is moved at this point.
                criarComando(conexao, "insert into devolucao_venda (ncodigo, nvenda, ddata, cnumero, nvalor, ncliente_credor) values (@p0, @p1, @p2, @p3, 0, @p4)",
                             CInt(codigoDevolucaoVenda), CInt(Text4.Text), CDate(Text5.Text), Text9.Text, credor).ExecuteNonQuery()
            Else
                ' Only the number and the creditor can change; the sale and the date stay as
                ' stored. Here the return code is the last value, bound to @p2.
                criarComando(conexao, "update devolucao_venda set cnumero = @p0, ncliente_credor = @p1 where ncodigo = @p2",
                             Text9.Text, credor, CInt(codigoDevolucaoVenda)).ExecuteNonQuery()

                ' The value already credited leaves the former client and goes to the new one.
                If Text6.Text <> credorAnterior Then
                    ' The value is read from the stored row, not from the screen. For example,
                    ' with 150 stored, former client 7 and new client 9, client 7 gets a D of 150
                    ' and client 9 a C of 150. A cleared creditor gets only the debit, and a first
                    ' creditor gets only the credit.
                    Dim valor As String = criarComando(conexao, "select nvalor from devolucao_venda where ncodigo = @p0", CInt(codigoDevolucaoVenda)).ExecuteScalar().ToString
                    If credorAnterior <> "" Then movimentarSaldoCredorCliente(credorAnterior, valor, "D")
                    If Text6.Text <> "" Then movimentarSaldoCredorCliente(Text6.Text, valor, "C")
                End If
            End If
            ' Closed before the modal dialog so no connection is held during item entry, and the
            ' Finally skips it.
            conexao.Close()
            conexao = Nothing

            ' The target form's fields are set before ShowDialog, and Dispose afterwards gives a
            ' fresh default instance next time.
            FrmDevolucaoVenda.binclusao = binclusao
            FrmDevolucaoVenda.codigoDaDevolucao = codigoDevolucaoVenda
            FrmDevolucaoVenda.ShowDialog()
            FrmDevolucaoVenda.Dispose()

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
        chamarBuscaCredor()
    End Sub

    Private Sub chamarBuscaCredor()
        FrmConsultaClientes.bChamadaDoCadastro = False
        FrmConsultaClientes.ShowDialog()
        FrmConsultaClientes.Dispose()

        If nRetorno <> 0 Then
            Text6.Text = CStr(nRetorno)
            localizarCredor()
        End If
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        chamarBuscaVenda()
    End Sub

    ''' <summary>
    ''' A pick that is not a finished sale (ctipo other than 'V') is rejected here with msgReg, and
    ''' the sale fields are cleared.
    ''' </summary>
    Private Sub chamarBuscaVenda()
        FrmLocalizaVenda.chamadaCadastro = False
        FrmLocalizaVenda.ShowDialog()
        FrmLocalizaVenda.Dispose()

        If nRetorno <> 0 Then
            Text4.Text = CStr(nRetorno)
            If Not localizarVenda() Then
                msgReg(Text4)
                limparCamposVenda()
            End If
        End If
    End Sub

    Private Sub FrmAberturaDevolucaoVenda_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmAberturaDevolucaoVenda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        If binclusao Then
            Text2.Text = nextId("devolucao_venda")
            Text5.Text = dataAtual()
            Me.ActiveControl = Text4
        Else
            mostrarDados()
            Me.ActiveControl = CmdOk
        End If
    End Sub

    Private Sub Text4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then chamarBuscaVenda()
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub

    Private Sub Text4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.Leave
        trata_saida_foco(Text4, 3)
    End Sub

    ''' <summary>
    ''' Text that is not numeric, including an empty box, just clears the sale fields and lets focus
    ''' leave. A numeric code with no finished sale keeps focus in the box.
    ''' </summary>
    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating
        If IsNumeric(Text4.Text) Then
            If Not localizarVenda() Then
                msgReg(Text4)
                eventArgs.Cancel = True
                limparCamposVenda()
            End If
        Else
            limparCamposVenda()
        End If
    End Sub

    ''' <summary>
    ''' Only the sale's display fields are cleared. A creditor filled in from an earlier sale stays
    ''' in Text6 and Text7.
    ''' </summary>
    Private Sub limparCamposVenda()
        Text8.Text = ""
        Text1.Text = ""
        Text3.Text = ""
    End Sub

    ''' <summary>
    ''' Shows the client, date and value of the finished sale (ctipo 'V') typed in Text4. A new
    ''' return credits the buyer unless the client is already filled in or the buyer is the
    ''' walk-in consumer (client 1).
    ''' </summary>
    Private Function localizarVenda() As Boolean
        Dim conexao As DbConnection = Nothing
        Try
            ' The result starts False and becomes True only after a row is read.
            localizarVenda = False
            conexao = getConexao()
            ' The join with cliente means a sale whose client row is missing is reported as not
            ' found.
            Dim reader As DbDataReader = criarComando(conexao, "select v.ncliente, c.cfantasia, v.ddata, v.nvalor from venda v join cliente c on c.ncodigo = v.ncliente where v.ctipo = 'V' and v.ncodigo = @p0", CInt(Text4.Text)).ExecuteReader()
            If reader.Read Then
                Text8.Text = reader("cfantasia").ToString
                Text1.Text = formatarData(reader("ddata").ToString)
                Text3.Text = FormatCurrency(reader("nvalor"), 2)
                ' For example, for a new return of a sale to client 12 with Text6 empty, Text6
                ' becomes 12 and Text7 copies the name already read, without a second query. For a
                ' sale to client 1, Text6 stays empty.
                If binclusao And Text6.Text = "" And CInt(reader("ncliente")) <> 1 Then
                    Text6.Text = reader("ncliente").ToString
                    Text7.Text = Text8.Text
                End If
                localizarVenda = True
            End If
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
            localizarVenda = False
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Function

    Private Sub Text6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text6.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then chamarBuscaCredor()
    End Sub

    Private Sub Text6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text6.KeyPress
        tratarTextBox(Text6, 3, eventArgs)
    End Sub

    Private Sub Text6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.Leave
        trata_saida_foco(Text6, 3)
    End Sub

    Private Sub Text6_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text6.Validating
        ' An empty creditor clears the name and is accepted; it is saved as NULL.
        If Text6.Text <> "" Then
            If Not localizarCredor() Then
                msgReg(Text6)
                eventArgs.Cancel = True
            End If
        Else
            Text7.Text = ""
        End If
    End Sub

    ''' <summary>Shows the name of the client in Text6, who receives the value returned as credit.</summary>
    Private Function localizarCredor() As Boolean
        Dim conexao As DbConnection = Nothing
        Try
            localizarCredor = False
            ' The name is cleared and the result set to False before the numeric check, so
            ' non-numeric text returns False with an empty name.
            Text7.Text = ""
            If Not IsNumeric(Text6.Text) Then Exit Function
            conexao = getConexao()
            Dim nome As Object = criarComando(conexao, "select cfantasia from cliente where ncodigo = @p0", CInt(Text6.Text)).ExecuteScalar()
            ' ExecuteScalar gives Nothing when no client has this code.
            If nome IsNot Nothing Then
                Text7.Text = nome.ToString
                localizarCredor = True
            End If
        Catch ex As Exception
            mostrarErro(ex)
            localizarCredor = False
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Function

End Class
