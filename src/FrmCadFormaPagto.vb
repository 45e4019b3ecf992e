Imports System.Data.Common
''' <summary>
''' Dialog for one forma_pagto row. Each form of payment is tied to one of the SAT payment means in
''' meiosSat. Only the two-digit code is stored, and descreverMeioSat maps that code back to the
''' full combo text when the row is loaded.
''' </summary>
Public Class FrmCadFormaPagto

    ''' <summary>
    ''' True inserts a new form of payment; False edits the one whose code is in codigo
    ''' (FrmConsultaFormaPagto hands it in). Both are set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Read with CInt in mostra_dados and in the update, so it must be numeric when editing.
    ''' </summary>
    Public codigo As String

    ''' <summary>
    ''' The SAT payment means (cMP); the first two characters go to cmeio_pagto_sat, which the SAT
    ''' sale XML and its printed extract read.
    ''' </summary>
    Public Shared ReadOnly meiosSat() As String = {"01 - Dinheiro", "02 - Cheque", "03 - Cartão de crédito", "04 - Cartão de débito", "05 - Crédito loja", _
                                                  "10 - Vale alimentação", "11 - Vale refeição", "12 - Vale presente", "13 - Vale combustível", "99 - Outros"}

    ''' <summary>
    ''' Returns the meiosSat entry that starts with the code followed by a space. For example, "03"
    ''' gives "03 - Cartão de crédito". The space keeps "1" from matching "10 - Vale alimentação". A
    ''' code with no entry, such as "07", comes back unchanged.
    ''' </summary>
    Public Shared Function descreverMeioSat(ByVal meio As String) As String
        For Each item As String In meiosSat
            If item.StartsWith(meio & " ") Then Return item
        Next
        Return meio
    End Function


    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from forma_pagto where ncodigo = @p0", CInt(codigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cdescricao").ToString
                ' An unknown code is not among the combo items, so IndexOf gives -1 and nothing is
                ' selected; CmdOk then asks for a payment means.
                Combo1.SelectedIndex = Combo1.Items.IndexOf(descreverMeioSat(reader("cmeio_pagto_sat").ToString))
                ' ncheque 1 marks the form as a cheque; saving uses the same 1/0 mapping.
                Check1.Checked = CInt(reader("ncheque")) = 1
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
            ' Unlike the bank account form, this check runs after validacao.
            If Combo1.SelectedIndex < 0 Then
                MsgBox("O meio de pagamento no SAT deve ser informado!", MsgBoxStyle.Information, "Controle de lojas")
                Combo1.Focus()
                Exit Sub
            End If
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar formas de pagamento") Then Exit Sub

            ' Kept in proper case, which is how FrmConsulta searches for it.
            Dim descricao As String = StrConv(Trim(Text2.Text), vbProperCase)
            ' Every meiosSat entry begins with two digits, so this gives for example "12" for "12
            ' - Vale presente"; a selection is guaranteed by the check above.
            Dim meio As String = Combo1.Text.Substring(0, 2)
            Dim cheque As Integer = If(Check1.Checked, 1, 0)
            conexao = getConexao()
            If binclusao Then
                ' The code comes from nextId at save time, not from Text1.
                criarComando(conexao, "insert into forma_pagto (ncodigo, cdescricao, ncheque, cmeio_pagto_sat) values (@p0, @p1, @p2, @p3)", _
                             CInt(nextId("forma_pagto")), descricao, cheque, meio).ExecuteNonQuery()
            Else
                criarComando(conexao, "update forma_pagto set cdescricao = @p1, ncheque = @p2, cmeio_pagto_sat = @p3 where ncodigo = @p0", _
                             CInt(codigo), descricao, cheque, meio).ExecuteNonQuery()
            End If

            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' Still Nothing when a check above exits early.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmCadFormaPagto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadFormaPagto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        ' The combo must hold exactly meiosSat, because mostra_dados finds the selection by
        ' comparing item text.
        Combo1.Items.Clear()
        Combo1.Items.AddRange(meiosSat)
        Try
            If binclusao Then
                Text1.Text = nextId("forma_pagto")
                Check1.Checked = False
                ' A new form of payment starts as not a cheque and as "01 - Dinheiro".
                Combo1.SelectedIndex = 0
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
