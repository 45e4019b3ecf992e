' Looks up one receipt by its code and fills the read-only fields Text2 to Text11 with its client,
' installment, dates, amounts, payment method and the employee who took it. Nothing is written
' back, and each search opens and closes its own connection.
Imports System.Data.Common
''' <summary>
''' Finds the client payment whose authentication number was typed. The number printed in the
''' authentication field of the carnê is the code of the payment (baixa_conta_receber).
''' </summary>
Public Class FrmConsulaAutenticacao

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim conexao As DbConnection = Nothing
        Try
            ' Text2 to Text11 are found by name among the form's own controls and cleared first,
            ' so a search with no match or an error does not leave the previous payment's details
            ' on screen.
            For ni As Integer = 2 To 11
                Me.Controls("Text" & ni).Text = ""
            Next
            ' A non-numeric entry stops here with a message before any connection is opened.
            If Not IsNumeric(Text1.Text) Then
                MsgBox("Informe o número da autenticação!", MsgBoxStyle.Information, "Controle de lojas")
                Exit Sub
            End If
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select cl.ncodigo as codigo_cliente, cl.cfantasia, cr.cnumero, cr.cparcela, cr.dvencimento, b.ddata_baixa, b.nvalor_baixa, " & _
                                  "b.nacrescimo, b.ndesconto, f.cdescricao, fu.cnome from baixa_conta_receber b " & _
                                  "join conta_receber cr on cr.ncodigo = b.nconta_receber join cliente cl on cl.ncodigo = cr.ncliente " & _
                                  "left join forma_pagto f on f.ncodigo = b.nforma_pagto left join funcionario fu on fu.ncodigo = b.nfuncionario_baixa where b.ncodigo = @p0", CInt(Text1.Text)).ExecuteReader()
            ' Only the first row is read. The left joins keep a payment whose payment method or
            ' employee is missing, and Text10 and Text11 then come out blank.
            If reader.Read() Then
                Text2.Text = reader("codigo_cliente").ToString & " - " & reader("cfantasia").ToString
                Text3.Text = reader("cnumero").ToString
                Text4.Text = reader("cparcela").ToString
                Text5.Text = formatarData(reader("dvencimento").ToString)
                ' The receipt date is shown with its plain ToString, time included, while the due
                ' date goes through formatarData.
                Text6.Text = reader("ddata_baixa").ToString
                Text7.Text = FormatNumber(reader("nvalor_baixa"), 2)
                Text8.Text = FormatNumber(reader("nacrescimo"), 2)
                Text9.Text = FormatNumber(reader("ndesconto"), 2)
                Text10.Text = reader("cdescricao").ToString
                Text11.Text = reader("cnome").ToString
            Else
                MsgBox("Nenhum pagamento possui essa autenticação!", MsgBoxStyle.Information, "Controle de lojas")
            End If
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' Closes the connection even when the query throws. On the early exit for a
            ' non-numeric entry it is still Nothing.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmConsulaAutenticacao_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmConsulaAutenticacao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Me.ActiveControl = Text1
    End Sub

End Class
