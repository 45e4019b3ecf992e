Option Strict Off
Option Explicit On
Imports Npgsql

Public Class FrmLancamentoCredito
    Inherits System.Windows.Forms.Form

    Public inclusao As Boolean
    Public concluiuOperacao As Boolean 'initializeÁO falsa, indica se a operaÁ„o foi realizada ou n„o.
    Public codigoDoCliente As String
    Public codigoMovimentoCredito As String

    Private valorAnteriorDoLancamento As String
    Private reader As Common.DbDataReader
    Private instrucaoSQL As String

    Private Sub mostrarDados()
        reader = Nothing
        Try
            'localizando os dados do movimento de cr√©dito
            instrucaoSQL = "select * from movimento_credito where ncodigo = " & codigoMovimentoCredito
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()

            'mostrando os dados
            Text1.Text = reader.Item("ncodigo").ToString()
            Text4.Text = reader.Item("chistorico").ToString()
            DTPicker1.Value = reader.Item("ddata")
            Text5.Text = FormatCurrency(reader.Item("nvalor"), 2)
            valorAnteriorDoLancamento = reader.Item("nvalor").ToString()

            'identificando o tipo do movimento de cr√©dito
            If reader.Item("ctipo").ToString() = "C" Then
                Combo1.SelectedIndex = 0
            Else
                Combo1.SelectedIndex = 1
            End If

            reader.Close()
            Combo1.Enabled = False

        Catch ex As System.Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try

            'Finalidade: Altera os dados obtidos nas caixas de texto no banco de dados
            If validacao(Me) = True Then

                If inclusao Then
                    'gravando o registro de d√©bito do cliente
                    instrucaoSQL = "insert into movimento_credito values (" & nextId("movimento_credito") & "," & codigoDoCliente & "," & CvMoedaFB(Text5.Text) & ",'" & Text4.Text.Replace("'", "''") & "','" & CvDataFB(DTPicker1.Value.ToString()) & " " & TimeOfDay & "','" & IIf(Combo1.SelectedIndex = 0, "C", "D").ToString() & "')  "
                    executarSQL(instrucaoSQL)

                    'registrando a movimentaÁ„o do saldo de cr√©dito do cliente
                    movimentarSaldoCredorCliente(codigoDoCliente, Text5.Text, IIf(Combo1.SelectedIndex = 0, "C", "D").ToString())
                    concluiuOperacao = True 'informando que a operaÁ„o foi concluida

                Else
                    'atualizando o registro de cr√©dito do cliente
                    instrucaoSQL = "update movimento_credito set ncliente = " & codigoDoCliente & ",nvalor = " & CvMoedaFB(Text5.Text) & ",chistorico = '" & Text4.Text.Replace("'", "''") & "',ddata = '" & CvDataFB(DTPicker1.Value.ToString()) & " " & TimeOfDay & "',ctipo = '" & IIf(Combo1.SelectedIndex = 0, "C", "D").ToString() & "' " & "where ncodigo = " & Text1.Text
                    executarSQL(instrucaoSQL)

                    'estornando o historico
                    movimentarSaldoCredorCliente(codigoDoCliente, valorAnteriorDoLancamento, IIf(Combo1.SelectedIndex = 0, "D", "C").ToString())
                    'recalculando o saldo com o novo valor
                    movimentarSaldoCredorCliente(codigoDoCliente, Text5.Text, IIf(Combo1.SelectedIndex = 0, "C", "D").ToString())
                    concluiuOperacao = True 'informando que a operaÁ„o foi concluida

                End If

                Me.Close()

            End If

        Catch ex As System.Exception
            mostrarErro(ex)
        End Try

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmLancamentoCredito_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub


    Private Sub FrmLancamentoCredito_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me) 'Limpando todos os componentes do formul√°rio
        concluiuOperacao = False 'initializeÁO falsa, indica que a opera√ßo n„o foi realizada ainda
        Text1.Text = nextId("movimento_credito")
        DTPicker1.Value = Today
        Combo1.SelectedIndex = 0
        Text5.Text = FormatCurrency(0, 2)

        If inclusao = False Then
            mostrarDados()
        End If

        Me.ActiveControl = Text4
        Text4.SelectAll()
    End Sub

    Private Sub Text5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.Leave
        trata_saida_foco(Text5, 2)
    End Sub

    Private Sub Text5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text5.KeyPress
        tratarTextBox(Text5, 2, eventArgs)
    End Sub
End Class
