' Looks up a piece code typed into Text13 and opens the open consignment that holds it. On Enter,
' the text goes through localizarPecaGeral, and the returned code is passed to analisa_peca.
' analisa_peca counts the distinct unfinished provas (nfinalizada = 0) that contain the piece. One
' match opens FrmDevolucaoConsignacao on it directly, several matches open
' FrmConsultaClientePorPeca to choose one, and none shows a message.
Option Strict Off
Option Explicit On
Public Class FrmLocalizarProvaProduto
    Dim reader As Common.DbDataReader
    Dim instrucaoSQL As String
    Private Sub analisa_peca(ByRef codigoPeca As String)
        reader = Nothing
        Dim total As Integer
        Try

            Dim nCondicional As String = ""
            ' A non-numeric code throws here and is reported by mostrarErro. Only the parsed
            ' number is written into the SQL text.
            Dim codigoNumerico As Long = Long.Parse(codigoPeca, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture)
            instrucaoSQL = "select distinct prova.ncodigo from cliente,prova,item_da_prova,peca where cliente.ncodigo = ncliente and nprova = prova.ncodigo and npeca = peca.ncodigo and peca.ncodigo = " & codigoNumerico.ToString(Globalization.CultureInfo.InvariantCulture) & " and nfinalizada = 0"
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                total = total + 1
                ' Only the last code is kept, but it is used only when exactly one row came back.
                nCondicional = reader.Item("ncodigo").ToString
            End While
            reader.Close()
            If total = 1 Then
                FrmDevolucaoConsignacao.Show(Me)
                FrmDevolucaoConsignacao.Text14.Text = nCondicional
                FrmDevolucaoConsignacao.localizarProva()
            ElseIf total > 1 Then
                FrmConsultaClientePorPeca.codigoDaPeca = codigoPeca
                FrmConsultaClientePorPeca.ShowDialog()
                FrmConsultaClientePorPeca.Dispose()

                ' After the dialog closes, a nonzero nRetorno is taken as the chosen prova. Zero
                ' leaves the consignment form closed.
                If nRetorno <> 0 Then
                    FrmDevolucaoConsignacao.Show(Me)
                    FrmDevolucaoConsignacao.Text14.Text = nRetorno
                    FrmDevolucaoConsignacao.localizarProva()
                End If

            Else
                MsgBox("Não foi localizada nehuma condicional aberta com essa peça!", MsgBoxStyle.Information, "Controle de lojas")
            End If

        Catch ex As Exception
            mostrarErro(ex)
            ' Closes the shared reader if the failure happened after it was opened.
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub FrmLocalizarProvaProduto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
    End Sub

    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True

            If Not Text13.Text = "" Then
                cRetorno = localizarPecaGeral((Text13.Text))
                ' "cancelada" does nothing, while an empty result goes to msgReg.
                If cRetorno <> "" And cRetorno <> "cancelada" Then
                    analisa_peca(cRetorno)
                ElseIf cRetorno = "" Then

                    msgReg(Text13)
                End If

            End If
        ElseIf KeyAscii = 39 Then
            ' Key code 39 (apostrophe) is swallowed so it never enters the field.
            eventArgs.Handled = True
        End If
    End Sub
End Class
