Imports System.Data.Common

Public Class FrmReferenciaCliente
    ' Shows how a registered client buys and pays, to answer a request for a reference: the
    ' registration, purchases (closed sales), instalments paid and how late, and what is open.

    Private Sub localizarCliente()
        Dim conexao As DbConnection = Nothing
        Try
            For Each campo As TextBox In New TextBox() {Text1, Text2, Text3, Text5, Text6, Text7, Text8, Text9, Text10, Text11, Text12, Text13, Text14}
                campo.Text = ""
            Next
            If Trim(Text4.Text) = "" Then Exit Sub
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select c.cfantasia, c.ddata_cadastro, c.ddata_ultima_compra, s.cdescricao, c.nlimite, c.nsaldo_credor " &
                                                      "from cliente c left join status s on s.ncodigo = c.nsituacao where c.ncodigo = @p0 and c.csituacao_registro = 'D'", CInt(Text4.Text)).ExecuteReader()
            If Not reader.Read() Then
                reader.Close()
                msgReg(Text4)
                Exit Sub
            End If
            Text1.Text = reader("cfantasia").ToString
            Text2.Text = formatarData(reader("ddata_cadastro").ToString)
            Text3.Text = formatarData(reader("ddata_ultima_compra").ToString)
            Text5.Text = reader("cdescricao").ToString
            Text6.Text = FormatCurrency(reader("nlimite"), 2)
            Text14.Text = FormatCurrency(reader("nsaldo_credor"), 2)
            reader.Close()

            reader = criarComando(conexao, "select count(*) as qtde, coalesce(sum(nvalor_corrigido), 0) as total from venda where ctipo = 'V' and ncliente = @p0", CInt(Text4.Text)).ExecuteReader()
            reader.Read()
            Text7.Text = reader("qtde").ToString
            Text8.Text = FormatCurrency(reader("total"), 2)
            reader.Close()

            ' A paid instalment is late when its last payment fell after its due date.
            reader = criarComando(conexao, "select count(*) filter (where npago = 1) as pagas, " &
                                  "count(*) filter (where npago = 1 and cast(ddata_ultimo_pagamento as date) > dvencimento) as atrasadas, " &
                                  "coalesce(max(cast(ddata_ultimo_pagamento as date) - dvencimento) filter (where npago = 1 and cast(ddata_ultimo_pagamento as date) > dvencimento), 0) as maior_atraso, " &
                                  "coalesce(sum(nvalor_atual) filter (where npago = 0), 0) as aberto, " &
                                  "coalesce(sum(nvalor_atual) filter (where npago = 0 and dvencimento < current_date), 0) as vencido " &
                                  "from conta_receber where ncliente = @p0", CInt(Text4.Text)).ExecuteReader()
            reader.Read()
            Text9.Text = reader("pagas").ToString
            Text10.Text = reader("atrasadas").ToString
            Text11.Text = reader("maior_atraso").ToString
            Text12.Text = FormatCurrency(reader("aberto"), 2)
            Text13.Text = FormatCurrency(reader("vencido"), 2)
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub chamarBuscaCliente()
        FrmConsultaClientes.bChamadaDoCadastro = False
        FrmConsultaClientes.ShowDialog()
        FrmConsultaClientes.Dispose()
        If nRetorno <> 0 Then
            Text4.Text = nRetorno
            localizarCliente()
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarBuscaCliente()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Text4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then chamarBuscaCliente()
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 3, eventArgs)
    End Sub

    Private Sub Text4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text4.Validating
        localizarCliente()
    End Sub

    Private Sub FrmReferenciaCliente_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmReferenciaCliente_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Me.ActiveControl = Text4
    End Sub
End Class
