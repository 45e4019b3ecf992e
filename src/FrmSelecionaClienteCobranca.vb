Imports System.Data.Common

Public Class FrmSelecionaClienteCobranca
    ' Lists the clients with open instalments so the user can mark those to be charged. On
    ' confirmation clientesSelecionados holds the marked client codes and realizouSelecao is True.
    Public realizouSelecao As Boolean
    ''' <summary>
    ''' CmdOk clears the list before refilling it, so after a confirmation it holds only the codes
    ''' marked that time.
    ''' </summary>
    Public clientesSelecionados As IList = New List(Of String)

    Private Sub mostrarClientes()
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            ' The grid columns are, in order, the check box (starting False), the client code, the
            ' trade name, and the sum of nvalor_atual over that client's unpaid instalments (npago
            ' = 0). Clients with no unpaid instalment don't appear.
            Dim reader As DbDataReader = criarComando(conexao, "select c.ncodigo, c.cfantasia, sum(cr.nvalor_atual) as total from cliente c, conta_receber cr " &
                                                      "where cr.ncliente = c.ncodigo and cr.npago = 0 group by c.ncodigo, c.cfantasia order by c.cfantasia").ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(False, reader("ncodigo").ToString, reader("cfantasia").ToString, FormatCurrency(reader("total"), 2))
            End While
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub marcar(ByVal valor As Boolean)
        ' Commits any check box still being edited, so its pending edit doesn't linger over the
        ' value set here.
        Grid1.EndEdit()
        For Each linha As DataGridViewRow In Grid1.Rows
            ' Only rows left visible by the name filter change, so marking all after typing a
            ' filter marks just the matching clients.
            If linha.Visible Then linha.Cells(0).Value = valor
        Next
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        marcar(True)
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        marcar(False)
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        ' A DataGridView refuses to hide the row that holds the current cell, so the current cell
        ' is cleared first.
        Grid1.CurrentCell = Nothing
        For Each linha As DataGridViewRow In Grid1.Rows
            ' This is a case-insensitive substring match on the name column: "sil" keeps "Silva"
            ' and "Vasil", and an empty box shows every row.
            linha.Visible = linha.Cells(2).Value.ToString.ToUpper.Contains(Text1.Text.ToUpper)
        Next
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        ' Commits the check box still in edit mode, so the user's last click is counted.
        Grid1.EndEdit()
        clientesSelecionados.Clear()
        For Each linha As DataGridViewRow In Grid1.Rows
            ' Hidden rows are read too, so a client marked before a filter hid it stays selected.
            If CBool(linha.Cells(0).Value) Then clientesSelecionados.Add(linha.Cells(1).Value.ToString)
        Next
        If clientesSelecionados.Count = 0 Then
            MsgBox("Selecione pelo menos um cliente!", MsgBoxStyle.Information, "Controle de lojas")
        Else
            realizouSelecao = True
            Me.Close()
        End If
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmSelecionaClienteCobranca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' This is reset on each Load, so closing without confirming reports False even on an
        ' instance that was shown before.
        realizouSelecao = False
        mostrarClientes()
        Me.ActiveControl = Text1
    End Sub
End Class
