Imports System.Data.Common
''' <summary>
''' Asks for the client situation (status) of the "Índice de clientes" report, or all of them,
''' and shows the report.
''' </summary>
Public Class FrmSelecionaIndiceCliente

    Private Sub CancelarButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelarButton.Click
        Me.Close()
    End Sub

    Private Sub FrmSelecionaIndiceCliente_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim reader As DbDataReader = Nothing
        Try
            CentralizaForm(Me)
            ' The first item, code 0, lists every situation.
            Dim tabela As New DataTable
            tabela.Columns.Add("ncodigo", GetType(Integer))
            tabela.Columns.Add("cdescricao", GetType(String))
            tabela.Rows.Add(0, "Todas")
            reader = selecionarSQL("select ncodigo, cdescricao from status order by ncodigo")
            While reader.Read()
                tabela.Rows.Add(CInt(reader("ncodigo")), reader("cdescricao").ToString())
            End While
            reader.Close()
            ComboSituacao.DisplayMember = "cdescricao"
            ComboSituacao.ValueMember = "ncodigo"
            ComboSituacao.DataSource = tabela
        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        ' relatorioIndiceClientes pastes the clause in front of its join, so each condition ends
        ' in "and ". Clients still being registered ('T') are left out.
        Dim clausulaSituacao As String = "cliente.csituacao_registro = 'D' and "
        Dim situacao As String = "Todas as situações"
        If CInt(ComboSituacao.SelectedValue) <> 0 Then
            clausulaSituacao &= "cliente.nsituacao = " & CInt(ComboSituacao.SelectedValue) & " and "
            situacao = "Situação: " & ComboSituacao.Text
        End If
        relatorioIndiceClientes(clausulaSituacao, situacao)
        Me.Close()
    End Sub

    Private Sub FrmSelecionaIndiceClienteKeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(e)
    End Sub

End Class
