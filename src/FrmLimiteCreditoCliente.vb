Imports System.Data.Common
Public Class FrmLimiteCreditoCliente

    ''' <summary>
    ''' True when a sale opens the form for its client: the sale puts the client code in Text4 and
    ''' calls localizarCliente before ShowDialog, and the client cannot be changed here. False when
    ''' opened from the menu, where any client can be chosen.
    ''' </summary>
    Public chamadaVenda As Boolean


    ''' <summary>
    ''' Shows the name and current limit of the registered client whose code is in Text4, and
    ''' offers that limit as the new one. An unknown code clears the fields.
    ''' </summary>
    Public Sub localizarCliente()
        Dim conexao As DbConnection = Nothing
        Try
            Text1.Text = ""
            Text2.Text = ""
            Text3.Text = ""
            If Trim(Text4.Text) = "" Then Exit Sub
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select cfantasia, nlimite from cliente where ncodigo = @p0 and csituacao_registro = 'D'", CInt(Text4.Text)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("cfantasia").ToString
                Text2.Text = FormatCurrency(reader("nlimite"), 2)
                Text3.Text = Text2.Text
            Else
                msgReg(Text4)
            End If
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub chamarBuscaCliente()
        FrmConsultaClientes.bChamadaDoCadastro = False
        FrmConsultaClientes.ShowDialog()
        FrmConsultaClientes.Dispose()
        If nRetorno <> 0 Then
            Text4.Text = nRetorno
            localizarCliente()
        End If
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            ' Text1 holds a name only while Text4 holds a client that was found.
            If Text1.Text = "" Then
                msgReg(Text4)
                Exit Sub
            End If
            If Not validacao(Me) Then Exit Sub

            conexao = getConexao()
            criarComando(conexao, "update cliente set nlimite = @p0 where ncodigo = @p1", CDbl(Text3.Text), CInt(Text4.Text)).ExecuteNonQuery()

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
        chamarBuscaCliente()
    End Sub

    Private Sub FrmLimiteCreditoCliente_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The menu keeps this instance between openings, so each one starts empty.
        Limpa_Text(Me)
    End Sub

    Private Sub FrmLimiteCreditoCliente_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLimiteCreditoCliente_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' The fields are not cleared here: a sale fills them before the form is shown.
        Text4.Enabled = Not chamadaVenda
        Command1.Enabled = Not chamadaVenda
        If chamadaVenda Then
            Me.ActiveControl = Text3
        Else
            Me.ActiveControl = Text4
        End If
    End Sub

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        tratarTextBox(Text3, 2, eventArgs)
    End Sub

    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        trata_saida_foco(Text3, 2)
    End Sub

    Private Sub Text4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then chamarBuscaCliente()
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub

    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating
        localizarCliente()
    End Sub

End Class
