Imports Npgsql
Public Class FrmConsultaProdutoPorCodigo
    ''' <summary>
    ''' Kept as a field so the Catch block can close a reader opened earlier in the same key press
    ''' if a later step fails.
    ''' </summary>
    Dim reader As Common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Opens the product form modally with binclusao set to True, unlike the Enter path in
        ' Text4_KeyPress, which sets it to False and passes a product number.
        FrmCadastroDeProdutos.binclusao = True
        FrmCadastroDeProdutos.ShowDialog()
        FrmCadastroDeProdutos.Dispose()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        'Chamada da tela de consulta de produtos - com identificação de quem a chamou.
        FrmConsultaProduto.bChamadaDoCadastro = True
        FrmConsultaProduto.chamadaTelaLocalizacaoPeca = True
        FrmConsultaProduto.ShowDialog()
        FrmConsultaProduto.Dispose()
    End Sub

    Private Sub FrmConsultaProdutoPorCodigo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
    End Sub

    Private Sub Text4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Text4.KeyPress
        ' Cleared first so the Catch block closes only a reader opened during this call.
        reader = Nothing
        Try
            Dim teclaPressionada As Integer = Asc(e.KeyChar)

            ' Key code 13 is Enter; marking it handled keeps the character out of the text box.
            If teclaPressionada = 13 Then
                e.Handled = True
                cRetorno = localizarPecaGeral((Text4.Text))

                ' Any other non-empty result is used as a peca ncodigo and turned into its
                ' nproduto; "cancelada" does nothing, and only an empty result calls msgReg.
                If cRetorno <> "" And cRetorno <> "cancelada" Then

                    instrucaoSQL = "select nproduto from peca where ncodigo = " & cRetorno
                    reader = selecionarSQL(instrucaoSQL)
                    ' Only the first returned row is used.
                    reader.Read()
                    cRetorno = reader.Item("nproduto").ToString
                    reader.Close()

                    FrmCadastroDeProdutos.binclusao = False
                    FrmCadastroDeProdutos.chamadaTelaLocalizacaoPeca = True
                    FrmCadastroDeProdutos.ncodigoProduto = cRetorno
                    FrmCadastroDeProdutos.ShowDialog()
                    FrmCadastroDeProdutos.Dispose()

                Else
                    If cRetorno = "" Then
                        msgReg(Text4)
                    End If

                End If


            ElseIf teclaPressionada = 39 Then
                ' Code 39 is the apostrophe; marking it handled keeps it from being typed into
                ' Text4.
                e.Handled = True
            End If

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    Private Sub FrmConsultaProdutoPorCodigoKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
