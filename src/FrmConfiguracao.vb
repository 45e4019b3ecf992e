''' <summary>
''' The settings of this machine that config.ini holds: the picture and the colour behind the main
''' window. They are read at start (ModuloInicial.carregarConfiguracoesLocais), so a change shows
''' the next time the program is opened.
''' </summary>
Public Class FrmConfiguracao

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try
            caminhoFotoSistema = Trim(Text1.Text)
            rgbPlanoFundo = Text2.Text
            gravarArquivoConfiguracao()
            MsgBox("As configurações serão aplicadas na próxima vez que o sistema for aberto.", MsgBoxStyle.Information, "Controle de lojas")
            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        OpenFileDialog1.Filter = "Imagens|*.BMP;*.JPG;*.JPEG;*.PNG;*.GIF"
        OpenFileDialog1.Title = "Escolha a foto..."
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Text1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ColorDialog1.Color = Picture2.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' Stored as "r,g,b", the form FrmPrincipal.configurarPlanoFundo reads.
            Picture2.BackColor = ColorDialog1.Color
            Text2.Text = ColorDialog1.Color.R & "," & ColorDialog1.Color.G & "," & ColorDialog1.Color.B
        End If
    End Sub

    Private Sub FrmConfiguracao_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmConfiguracao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Text1.Text = caminhoFotoSistema
        Text2.Text = rgbPlanoFundo
        Try
            Dim cRgb() As String = Split(rgbPlanoFundo, ",")
            Picture2.BackColor = Color.FromArgb(CInt(cRgb(0)), CInt(cRgb(1)), CInt(cRgb(2)))
        Catch ex As Exception
            ' A colour that is not "r,g,b" leaves the sample in the control colour until one is chosen.
        End Try
        Me.ActiveControl = Text1
    End Sub

End Class
