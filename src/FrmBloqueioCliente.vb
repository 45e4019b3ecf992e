' Blocks clients by moving them from situation 1 to 2 when they have at least one unpaid
' receivable due before a cutoff date. The cutoff is today (Option1) or today minus a number of
' days typed into Text1 (Option2). Each branch first counts the distinct matching clients to set
' pb.Maximum, then reads the same clients again and updates them one at a time, stepping pb.Value.
' It then reports the counted total.
Imports System.Data.Common

Public Class FrmBloqueioCliente
    ''' <summary>
    ''' Kept at class level so the Catch block can close whichever query reader was open when the
    ''' error happened.
    ''' </summary>
    Dim reader As DbDataReader
    Dim instrucaoSQL As String
    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click

        reader = Nothing

        Try
            Dim cont As Integer

            If Me.Option1.Checked = True Then

                instrucaoSQL = "select count(distinct(ncliente)) from cliente,conta_receber where ncliente = cliente.ncodigo and npago = 0 and dvencimento < '" & CvDataFB(dataAtual()) & "' and cliente.nsituacao = 1"

                reader = selecionarSQL(instrucaoSQL)

                reader.Read()

                cont = reader.Item("count")

                reader.Close()

                ' With zero matches, the select and the update loop are skipped entirely.
                If cont > 0 Then

                    pb.Maximum = cont

                    instrucaoSQL = "select distinct ncliente from cliente,conta_receber where ncliente = cliente.ncodigo and npago = 0 and dvencimento < '" & CvDataFB(dataAtual()) & "' and cliente.nsituacao = 1"

                    reader = selecionarSQL(instrucaoSQL)

                    While reader.Read()

                        ' DISTINCT yields each client once, so each one gets a single update and
                        ' pb climbs by one per row.
                        instrucaoSQL = "update cliente set nsituacao = 2 where ncodigo = " + reader.Item("ncliente").ToString

                        executarSQL(instrucaoSQL)

                        pb.Value = pb.Value + 1
                    End While

                    reader.Close()

                End If

                If cont = 0 Then
                    MsgBox("Nenhum cliente foi bloqueado!", MsgBoxStyle.Information, "Controle de lojas")
                Else
                    ' The figure shown is the earlier count, not a tally of the updates run in the
                    ' loop.
                    MsgBox("O Bloqueio foi realizado com sucesso! " + CStr(cont) + " cliente(s) bloqueado(s).")
                End If

                ' Resets pb so the next run starts from zero.
                pb.Value = 0

            ElseIf Me.Option2.Checked = True Then

                If IsNumeric(Me.Text1.Text) Then

                    instrucaoSQL = "select count(distinct(ncliente)) from cliente,conta_receber where cliente.ncodigo = ncliente and npago=0 and dvencimento < '" & CvDataFB(CStr(DateAdd(DateInterval.Day, CDbl(Me.Text1.Text) * -1, Today()))) & "' and cliente.nsituacao=1"

                    reader = selecionarSQL(instrucaoSQL)

                    reader.Read()

                    cont = reader.Item("count")

                    reader.Close()

                    If cont > 0 Then

                        pb.Maximum = cont

                        ' The cutoff is recomputed the same way here so these rows line up with
                        ' the count used for pb.Maximum.
                        instrucaoSQL = "select distinct ncliente from cliente,conta_receber where cliente.ncodigo = ncliente and npago=0 and dvencimento < '" & CvDataFB(CStr(DateAdd(DateInterval.Day, CDbl(Me.Text1.Text) * -1, Today()))) & "' and cliente.nsituacao=1"

                        reader = selecionarSQL(instrucaoSQL)

                        While reader.Read()

                            instrucaoSQL = "update cliente set nsituacao=2 where ncodigo = " + reader.Item("ncliente").ToString

                            executarSQL(instrucaoSQL)

                            pb.Value = pb.Value + 1
                        End While

                        reader.Close()

                    End If

                    If cont = 0 Then
                        MsgBox("Nenhum cliente foi bloqueado!", MsgBoxStyle.Information, "Controle de lojas")
                    Else
                        MsgBox("O Bloqueio foi realizado com sucesso! " + CStr(cont) + " cliente(s) bloqueado(s).")
                    End If

                    pb.Value = 0

                Else

                    MsgBox("Informe a quantidade de dias!", MsgBoxStyle.Information, "Controle de lojas")

                End If

            End If

        Catch erro As Exception

            ' Updates already executed before the failure are not undone.
            mostrarErro(erro)

            pb.Value = 0

            If reader IsNot Nothing Then
                reader.Close()
            End If

        End Try

    End Sub

    Private Sub CmdSairClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmBloqueioClienteLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
    End Sub

    Private Sub FrmBloqueioClienteKeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(e)
    End Sub
End Class
