Imports System.Data.Common
''' <summary>
''' Maintains one row of autorizado, a person tied to a client through ncliente. Load clears the
''' fields, then either shows the next code and takes the client from nCodigo or reads the record
''' through mostra_dados; in both cases it looks up the client's name. Text4's Validating repeats
''' that lookup, and OK runs it again together with the CPF check before inserting or updating. Each
''' database step opens its own connection and closes it in Finally.
''' </summary>
Public Class FrmCadAutorizado

    ''' <summary>
    ''' True inserts a person authorised to buy on the account of the client whose code is in
    ''' nCodigo; False edits the authorised person whose own code is in nCodigo. Both are set before
    ''' ShowDialog. Text4 holds the client's code; a caller may disable it to keep the client fixed.
    ''' </summary>
    Public binclusao As Boolean
    Public nCodigo As String

    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            ' A non-numeric nCodigo throws here; with no Catch of its own, the error reaches
            ' Load's handler. An unknown code leaves the fields blank.
            Dim reader As DbDataReader = criarComando(conexao, "select * from autorizado where ncodigo = @p0", CInt(nCodigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text4.Text = reader("ncliente").ToString
                Text2.Text = reader("cnome").ToString
                Text3.Text = reader("ccpf").ToString
                Text6.Text = reader("cparentesco").ToString
                ' The status is the combo index itself, and CmdOk_Click saves the index back, so
                ' the item order must match the stored codes.
                Combo1.SelectedIndex = CInt(reader("nsituacao"))
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Function localizarCliente() As Boolean
        Dim conexao As DbConnection = Nothing
        Try
            ' Returns False with a blank name when Text4 is not numeric or no client has that
            ' code.
            localizarCliente = False
            Text5.Text = ""
            If IsNumeric(Text4.Text) Then
                conexao = getConexao()
                Dim reader As DbDataReader = criarComando(conexao, "select cfantasia from cliente where ncodigo = @p0", CInt(Text4.Text)).ExecuteReader()
                If reader.Read() Then
                    Text5.Text = reader("cfantasia").ToString
                    localizarCliente = True
                End If
                reader.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            ' An error counts as not found, so CmdOk_Click stops.
            localizarCliente = False
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Function

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' Checked again at save because Text4_Validating ignores the result and lets focus
            ' leave with an unknown code.
            If Not localizarCliente() Then
                msgReg(Text4)
                Exit Sub
            End If
            ' An empty CPF is allowed; only a filled one must be valid.
            If Text3.Text <> "" AndAlso Not validarCPF(Text3.Text) Then
                MsgBox("CPF inválido!", MsgBoxStyle.Information, "Controle de lojas")
                Text3.Focus()
                Exit Sub
            End If

            conexao = getConexao()
            If binclusao Then
                ' The code is drawn again here, so it can differ from the one Text1 showed on load
                ' if another insert came in between.
                criarComando(conexao, "insert into autorizado (ncodigo, ncliente, cnome, ccpf, cparentesco, nsituacao) values (@p0, @p1, @p2, @p3, @p4, @p5)", _
                             CInt(nextId("autorizado")), CInt(Text4.Text), Trim(Text2.Text), Trim(Text3.Text), Trim(Text6.Text), CShort(Combo1.SelectedIndex)).ExecuteNonQuery()
            Else
                ' ncliente is rewritten too, so changing Text4 moves the person to another client.
                criarComando(conexao, "update autorizado set ncliente = @p1, cnome = @p2, ccpf = @p3, cparentesco = @p4, nsituacao = @p5 where ncodigo = @p0", _
                             CInt(nCodigo), CInt(Text4.Text), Trim(Text2.Text), Trim(Text3.Text), Trim(Text6.Text), CShort(Combo1.SelectedIndex)).ExecuteNonQuery()
            End If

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

    Private Sub FrmCadAutorizado_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadAutorizado_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Combo1.SelectedIndex = 0
        Try
            If binclusao Then
                Text1.Text = nextId("autorizado")
                Text4.Text = nCodigo
            Else
                mostra_dados()
            End If
            localizarCliente()
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub

    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating
        localizarCliente()
    End Sub

End Class
