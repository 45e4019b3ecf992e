Imports System.Data.Common
''' <summary>
''' Changes the maintenance password, config row 24, which verificaSenhaManutencao compares trimmed
''' and without regard to case. The current password must be typed first.
''' </summary>
Public Class FrmAlterarSenhaMaster


    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            ' Both new-password checks run before any connection is opened.
            If Trim(Text2.Text) = "" Then
                MsgBox("A nova senha deve ser informada!", MsgBoxStyle.Information, "Controle de lojas")
                Text2.Focus()
                Exit Sub
            End If
            ' Compared after trimming but with case kept, so "Abc" and "abc" do not confirm each
            ' other.
            If Trim(Text2.Text) <> Trim(Text3.Text) Then
                MsgBox("A confirmação não confere com a nova senha!", MsgBoxStyle.Information, "Controle de lojas")
                Text3.Focus()
                Exit Sub
            End If

            conexao = getConexao()
            ' The current password counts as right only if row 24 matches it, ignoring case on
            ' both sides. A count of 0 means it does not match.
            If CInt(criarComando(conexao, "select count(*) from config where ncodigo = 24 and upper(cvalor) = upper(@p0)", Trim(Text1.Text)).ExecuteScalar()) = 0 Then
                MsgBox("Senha atual inválida!", MsgBoxStyle.Information, "Controle de lojas")
                Text1.Focus()
                Text1.SelectAll()
                Exit Sub
            End If
            ' The new password is stored trimmed, as typed in Text2.
            criarComando(conexao, "update config set cvalor = @p0 where ncodigo = 24", Trim(Text2.Text)).ExecuteNonQuery()

            MsgBox("Senha alterada com sucesso!", MsgBoxStyle.Information, "Controle de lojas")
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

    Private Sub FrmAlterarSenhaMaster_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmAlterarSenhaMaster_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Me.ActiveControl = Text1
    End Sub

End Class
