''' <summary>
''' Shared helpers for the HTML reports. mostrarRelatorio passes finished markup to the FrmBrowser
''' viewer as a modal dialog and puts the print orientation in its title. getEstilo reads a
''' stylesheet file from the relatorio folder under the current directory so report builders can add
''' it to their head section.
''' </summary>
Public Module ModuloRelatorioUteis

    Public Const ORIENTACAO_RETRATO As String = "retrato"
    Public Const ORIENTACAO_PAISAGEM As String = "paisagem"

    Public espacoHTML As String = "&nbsp;"

    Public Sub mostrarRelatorio(ByVal html As String, _
                          ByVal registros As Boolean, _
                          ByVal orientacao As String)
        ' When the caller found no rows, only a message box appears and the viewer never opens.
        If Not registros Then
            MsgBox("Relatório inexistente!", MsgBoxStyle.Information, "Controle de lojas")
            Exit Sub
        End If
        FrmBrowser.html = html
        FrmBrowser.Text = "Visualizador de relatórios (Orientação para impressão: " + orientacao + ")"
        FrmBrowser.ShowDialog()
        ' Disposing after the modal dialog returns releases the form; the next use of FrmBrowser
        ' gets a new instance.
        FrmBrowser.Dispose()
    End Sub

    Public Sub mostrarRelatorio(ByVal html As String, ByVal orientacao As String)
        FrmBrowser.html = html
        FrmBrowser.Text = "Visualizador de relatórios (Orientação para impressão: " + orientacao + ")"
        FrmBrowser.ShowDialog()
        FrmBrowser.Dispose()
    End Sub

    Public Function getEstilo() As String
        Dim conteudoArquivoEstilo As String
        conteudoArquivoEstilo = getEstilo("estilo.css")
        Return conteudoArquivoEstilo
    End Function

    Public Function getEstilo(ByVal nomeArquivoEstilo As String) As String
        Dim estilo As New System.Text.StringBuilder
        ' A missing file makes OpenText throw, and the exception reaches the caller.
        Dim arquivo As System.IO.StreamReader = System.IO.File.OpenText(Environment.CurrentDirectory & "\relatorio\" & nomeArquivoEstilo)
        Do While Not arquivo.EndOfStream
            estilo.AppendLine(arquivo.ReadLine)
        Loop
        getEstilo = estilo.ToString
        arquivo.Close()
    End Function

End Module
