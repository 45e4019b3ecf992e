''' <summary>
''' Free notes kept in anotacoes.txt beside the program. The main window opens it only after the
''' maintenance password.
''' </summary>
Public Class FrmEditorTexto

    Private ReadOnly arquivo As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "anotacoes.txt")

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try
            File.WriteAllText(arquivo, Text1.Text)
            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    ' No KeyPress handling here: tratarTeclas would turn Enter into Tab and swallow apostrophes.
    Private Sub FrmEditorTexto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Try
            If File.Exists(arquivo) Then Text1.Text = File.ReadAllText(arquivo)
            Text1.SelectionStart = Text1.TextLength
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text1
    End Sub

End Class
