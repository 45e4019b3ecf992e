Imports System.Data.Common
''' <summary>
''' Dialog for one row of condicao_pagto. Load shows either the next free code with defaults or the
''' stored row. CmdOk writes the fields back with an insert or an update and closes only when that
''' statement succeeds.
''' </summary>
Public Class FrmCadCondicaoPagto

    ''' <summary>
    ''' True inserts a new condition; False edits the condition whose code is in codigo
    ''' (FrmConsultaCondicaoPagto hands it in). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Read with CInt in mostra_dados and in the update, so it must hold a numeric code whenever
    ''' binclusao is False.
    ''' </summary>
    Public codigo As String

    ''' <summary>
    ''' Where a condition is offered, by nsituacao: FrmConsulta lists 0 and 2 for sales and 1 and 2
    ''' for bills to pay.
    ''' </summary>
    Public Shared ReadOnly utilizacoes() As String = {"Vendas", "Contas a pagar", "Vendas e contas a pagar"}


    ''' <summary>
    ''' Fills the fields from the row whose ncodigo is codigo; when no row matches, they stay as
    ''' Limpa_Text left them. Load fills Combo1 with utilizacoes before calling this, and setting
    ''' SelectedIndex needs those items already in place.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from condicao_pagto where ncodigo = @p0", CInt(codigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cdescricao").ToString
                ' The stored correction is shown with two decimals, the same format Load uses for
                ' the default of 0.
                Text3.Text = FormatNumber(reader("ncorrecao"), 2)
                ' nsituacao is the combo index itself: 0 Vendas, 1 Contas a pagar, 2 both. A value
                ' outside 0–2 throws, and Load's handler shows the error.
                Combo1.SelectedIndex = CInt(reader("nsituacao"))
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' Kept in proper case, which is how FrmConsulta searches and how "Entrada" is matched.
            Dim descricao As String = StrConv(Trim(Text2.Text), vbProperCase)
            ' Only edits are gated by a permission; validation has already passed by now.
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar condições de pagamento") Then Exit Sub

            conexao = getConexao()
            ' An insert takes its code from nextId at save time and does not use the number shown
            ' in Text1.
            If binclusao Then
                criarComando(conexao, "insert into condicao_pagto (ncodigo, cdescricao, ncorrecao, nsituacao) values (@p0, @p1, @p2, @p3)", _
                             CInt(nextId("condicao_pagto")), descricao, CDbl(Text3.Text), Combo1.SelectedIndex).ExecuteNonQuery()
            Else
                criarComando(conexao, "update condicao_pagto set cdescricao = @p1, ncorrecao = @p2, nsituacao = @p3 where ncodigo = @p0", _
                             CInt(codigo), descricao, CDbl(Text3.Text), Combo1.SelectedIndex).ExecuteNonQuery()
            End If

            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' conexao is still Nothing when validation or the permission check exits early, so
            ' there is nothing to close then.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmCadCondicaoPagto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadCondicaoPagto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        ' Clearing first leaves exactly the three utilizacoes entries, so index and nsituacao stay
        ' the same number.
        Combo1.Items.Clear()
        Combo1.Items.AddRange(utilizacoes)
        Try
            If binclusao Then
                Text1.Text = nextId("condicao_pagto")
                Text3.Text = FormatNumber(0, 2)
                ' A new condition defaults to a correction of 0 and to index 2, which offers it
                ' for both sales and bills to pay.
                Combo1.SelectedIndex = 2
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        ' Digits, comma and minus: a negative correction is a discount.
        tratarTextBox(Text3, 4, eventArgs)
    End Sub

    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        ' Uses the same mode 4 as the KeyPress filter, so typing and leaving the field are handled
        ' alike.
        trata_saida_foco(Text3, 4)
    End Sub

End Class
