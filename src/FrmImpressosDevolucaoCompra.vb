''' <summary>
''' Exports the NF-e of one purchase return as a text file. The caller must set codigoDevolucao
''' before OK is clicked. The OK handler asks for a folder, reads the return's cnumero, has
''' ModuloDevolucaoCompraNFe build the NF-e text, and writes it as nfe plus that number plus .txt.
''' The chosen folder is kept in ModuloInicial.caminhoTempNFE and preselected next time.
''' </summary>
Public Class FrmImpressosDevolucaoCompra

    Public codigoDevolucao As String
    Dim reader As Common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub imprimirNotaDevolucao()
        reader = Nothing
        Try
            If Not String.IsNullOrEmpty(ModuloInicial.caminhoTempNFE) Then
                folderBrowserDialog1.SelectedPath = ModuloInicial.caminhoTempNFE
            End If
            If folderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Recuperando o número da devolucao para gerar o arquivo
                Dim devolucao As New ArrayList
                ' Parsing to Integer puts only digits into the SQL. Non-numeric input throws and
                ' is reported by the catch.
                instrucaoSQL = "select cnumero from devolucao_compra where devolucao_compra.ncodigo = " & Integer.Parse(Me.codigoDevolucao).ToString()
                reader = ModuloDataBase.selecionarSQL(instrucaoSQL)
                ' If no row matches, reading cnumero throws and the catch handles it.
                reader.Read()
                Dim numNota As String = reader("cnumero").ToString
                reader.Close()
                devolucao.Add(Integer.Parse(Me.codigoDevolucao))
                Dim notaFiscal = ModuloDevolucaoCompraNFe.gerarNFeDevolucaoCompra(devolucao).ToString
                Dim pasta As String = folderBrowserDialog1.SelectedPath
                ' The folder is saved only after generation succeeds.
                ModuloInicial.caminhoTempNFE = folderBrowserDialog1.SelectedPath
                Dim nomeArquivo = "nfe" + numNota + ".txt"
                ' FileMode.Create overwrites an existing file with the same number.
                Dim fluxo As New IO.FileStream((pasta & "\") & nomeArquivo, IO.FileMode.Create)
                Dim writer As New IO.StreamWriter(fluxo, System.Text.Encoding.Default)
                writer.Write(notaFiscal)
                writer.Close()
                fluxo.Close()
                MsgBox("Arquivo da NF-e gerado com sucesso (" & nomeArquivo & ")", vbInformation + vbOKOnly, "Controle de lojas")

            End If
        Catch excpt As Exception
            ModuloValidacoes.mostrarErro(excpt)
            ' The reader is still open if the failure happened between opening and closing it.
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub
    Private Sub CmdOk_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdOk.Click
        imprimirNotaDevolucao()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmImpressosDevolucaoCompra_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ModuloValidacoes.CentralizaForm(Me)
    End Sub

End Class
