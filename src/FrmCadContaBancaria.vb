Imports System.Data.Common
''' <summary>
''' Dialog for one conta_bancaria row. It fills a bank combo and a parallel list of bank codes, then
''' loads the row or the next code. CmdOk maps the chosen combo index back to a bank code before it
''' inserts or updates.
''' </summary>
Public Class FrmCadContaBancaria

    ''' <summary>
    ''' True inserts a new bank account; False edits the account whose code is in codigo
    ''' (FrmConsultaContaBancaria hands it in). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Read with CInt in mostra_dados and in the update, so it must be numeric when editing.
    ''' </summary>
    Public codigo As String

    ' Bank codes in the order of Combo1's items.
    Private codigosBanco As New List(Of Integer)


    ''' <summary>
    ''' Bank 1 belongs to the cash box and is left out, as in the other bank lists.
    ''' </summary>
    Private Sub preencherBancos()
        ' Both the combo and codigosBanco are cleared together so their indexes keep matching.
        Combo1.Items.Clear()
        codigosBanco.Clear()
        Dim reader As DbDataReader = selecionarSQL("select ncodigo, cnome from banco where ncodigo > 1 order by cnome")
        While reader.Read
            ' The code and the name are added in the same step, so Combo1 item i always belongs to
            ' codigosBanco(i). For example, if bank 3 is "Alfa" and bank 2 is "Beta", sorting by
            ' name gives item 0 = Alfa with codigosBanco(0) = 3.
            codigosBanco.Add(CInt(reader("ncodigo")))
            Combo1.Items.Add(reader("cnome").ToString)
        End While
        reader.Close()
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from conta_bancaria where ncodigo = @p0", CInt(codigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                ' IndexOf gives -1 when the stored bank is not in the list (for example bank 1),
                ' which leaves nothing selected and makes CmdOk ask for a bank.
                Combo1.SelectedIndex = codigosBanco.IndexOf(CInt(reader("nbanco")))
                Text2.Text = reader("cagencia").ToString
                Text3.Text = reader("cnumero_conta").ToString
                ' nativo is stored as 1 for active and 0 otherwise; the same mapping is used when
                ' saving.
                Check1.Checked = CInt(reader("nativo")) = 1
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            ' This check runs before validacao, so a missing bank is reported first and focus goes
            ' to the combo.
            If Combo1.SelectedIndex < 0 Then
                MsgBox("O banco deve ser informado!", MsgBoxStyle.Information, "Controle de lojas")
                Combo1.Focus()
                Exit Sub
            End If
            If Not validacao(Me) Then Exit Sub
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar conta bancária") Then Exit Sub

            ' Turns the selected position back into the bank's code through the parallel list; the
            ' check above guarantees the index is not -1.
            Dim banco As Integer = codigosBanco(Combo1.SelectedIndex)
            Dim ativo As Integer = If(Check1.Checked, 1, 0)
            conexao = getConexao()
            If binclusao Then
                criarComando(conexao, "insert into conta_bancaria (ncodigo, nbanco, cagencia, cnumero_conta, nativo) values (@p0, @p1, @p2, @p3, @p4)", _
                             CInt(nextId("conta_bancaria")), banco, Trim(Text2.Text), Trim(Text3.Text), ativo).ExecuteNonQuery()
            Else
                criarComando(conexao, "update conta_bancaria set nbanco = @p1, cagencia = @p2, cnumero_conta = @p3, nativo = @p4 where ncodigo = @p0", _
                             CInt(codigo), banco, Trim(Text2.Text), Trim(Text3.Text), ativo).ExecuteNonQuery()
            End If

            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' conexao stays Nothing when the bank check, validation or permission check exits
            ' early.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmCadContaBancaria_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadContaBancaria_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            ' Must run before mostra_dados, which looks up nbanco in codigosBanco.
            preencherBancos()
            If binclusao Then
                Text1.Text = nextId("conta_bancaria")
                ' A new account starts active.
                Check1.Checked = True
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Combo1
    End Sub

End Class
